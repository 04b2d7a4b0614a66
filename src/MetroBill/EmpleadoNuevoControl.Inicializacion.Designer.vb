Namespace MetroBill
Partial Class EmpleadoNuevoControl
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTxtCodCliente = New DevComponents.DotNetBar.LabelX()
        Me.txtCodigoCliente = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblPersona = New DevComponents.DotNetBar.LabelX()
        Me.cbxPersona = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Fisica = New DevComponents.Editors.ComboItem()
        Me.Moral = New DevComponents.Editors.ComboItem()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.txtNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.labelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.labelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtFolioRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.labelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtCURP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFolioCURP = New DevComponents.DotNetBar.LabelX()
        Me.txtFolioCURP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.cbxMetodoPago = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.cbxCondicionesPago = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblTelefono = New DevComponents.DotNetBar.LabelX()
        Me.txtTelefono = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtFax = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtCorreo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtContacto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.txtCalle = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtNoExt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.txtNoInt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.txtCP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtPais = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.cbxEstado = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.cbxMunicipio = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.cbxColonia = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.cbxLocalidad = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.txtReferencia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumEmpleado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumSeguridadSocial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.cbxDepartamento = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem28 = New DevComponents.Editors.ComboItem()
        Me.ComboItem29 = New DevComponents.Editors.ComboItem()
        Me.ComboItem30 = New DevComponents.Editors.ComboItem()
        Me.ComboItem31 = New DevComponents.Editors.ComboItem()
        Me.ComboItem32 = New DevComponents.Editors.ComboItem()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.cbxPuesto = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.cbxTipoRegimen = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.cbxTipoContrato = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.cbxTipoJornada = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.cbxRiesgoPuesto = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.ComboItem26 = New DevComponents.Editors.ComboItem()
        Me.ComboItem27 = New DevComponents.Editors.ComboItem()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.cbxSindicalizado = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem42 = New DevComponents.Editors.ComboItem()
        Me.ComboItem43 = New DevComponents.Editors.ComboItem()
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX()
        Me.cbxEntidadFed = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.chbFechaContrato = New System.Windows.Forms.CheckBox()
        Me.dtpFechaContrato = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.cbxPeriodicidadPago = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem33 = New DevComponents.Editors.ComboItem()
        Me.ComboItem34 = New DevComponents.Editors.ComboItem()
        Me.ComboItem35 = New DevComponents.Editors.ComboItem()
        Me.ComboItem36 = New DevComponents.Editors.ComboItem()
        Me.ComboItem37 = New DevComponents.Editors.ComboItem()
        Me.ComboItem38 = New DevComponents.Editors.ComboItem()
        Me.ComboItem39 = New DevComponents.Editors.ComboItem()
        Me.ComboItem40 = New DevComponents.Editors.ComboItem()
        Me.ComboItem41 = New DevComponents.Editors.ComboItem()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.txtSalarioBase = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.txtSalarioDiario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.cbxBanco = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.txtCLABE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumCtaPago = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.btnGuardarYAgregar = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.panelEx1.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dtpFechaContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.Controls.Add(Me.SuperTabControl1)
        Me.panelEx1.Controls.Add(Me.lblTitulo)
        Me.panelEx1.Controls.Add(Me.LabelX34)
        Me.panelEx1.Controls.Add(Me.cbxEmpresa)
        Me.panelEx1.Controls.Add(Me.LabelX18)
        Me.panelEx1.Controls.Add(Me.btnGuardarYAgregar)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(620, 556)
        Me.panelEx1.TabIndex = 0
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Location = New System.Drawing.Point(5, 40)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(610, 450)
        Me.SuperTabControl1.TabIndex = 1
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.GroupBox1)
        Me.SuperTabControlPanel1.Controls.Add(Me.GroupBox2)
        Me.SuperTabControlPanel1.Controls.Add(Me.GroupBox3)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(610, 424)
        Me.SuperTabControlPanel1.TabIndex = 0
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Datos generales"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.GroupBox5)
        Me.SuperTabControlPanel2.Controls.Add(Me.GroupBox4)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(610, 424)
        Me.SuperTabControlPanel2.TabIndex = 1
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Datos laborales"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTxtCodCliente)
        Me.GroupBox1.Controls.Add(Me.txtCodigoCliente)
        Me.GroupBox1.Controls.Add(Me.lblPersona)
        Me.GroupBox1.Controls.Add(Me.cbxPersona)
        Me.GroupBox1.Controls.Add(Me.lblNombre)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.labelX2)
        Me.GroupBox1.Controls.Add(Me.txtRFC)
        Me.GroupBox1.Controls.Add(Me.labelX3)
        Me.GroupBox1.Controls.Add(Me.txtFolioRFC)
        Me.GroupBox1.Controls.Add(Me.labelX4)
        Me.GroupBox1.Controls.Add(Me.txtCURP)
        Me.GroupBox1.Controls.Add(Me.lblFolioCURP)
        Me.GroupBox1.Controls.Add(Me.txtFolioCURP)
        Me.GroupBox1.Controls.Add(Me.LabelX19)
        Me.GroupBox1.Controls.Add(Me.cbxMetodoPago)
        Me.GroupBox1.Controls.Add(Me.LabelX21)
        Me.GroupBox1.Controls.Add(Me.cbxCondicionesPago)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 147)
        Me.GroupBox1.TabIndex = 88
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos del empleado"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblTelefono)
        Me.GroupBox2.Controls.Add(Me.txtTelefono)
        Me.GroupBox2.Controls.Add(Me.LabelX1)
        Me.GroupBox2.Controls.Add(Me.txtFax)
        Me.GroupBox2.Controls.Add(Me.LabelX6)
        Me.GroupBox2.Controls.Add(Me.txtCorreo)
        Me.GroupBox2.Controls.Add(Me.LabelX7)
        Me.GroupBox2.Controls.Add(Me.txtContacto)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 154)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(600, 72)
        Me.GroupBox2.TabIndex = 89
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contacto"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LabelX15)
        Me.GroupBox3.Controls.Add(Me.txtCalle)
        Me.GroupBox3.Controls.Add(Me.LabelX8)
        Me.GroupBox3.Controls.Add(Me.txtNoExt)
        Me.GroupBox3.Controls.Add(Me.LabelX17)
        Me.GroupBox3.Controls.Add(Me.txtNoInt)
        Me.GroupBox3.Controls.Add(Me.LabelX14)
        Me.GroupBox3.Controls.Add(Me.txtCP)
        Me.GroupBox3.Controls.Add(Me.LabelX11)
        Me.GroupBox3.Controls.Add(Me.txtPais)
        Me.GroupBox3.Controls.Add(Me.LabelX13)
        Me.GroupBox3.Controls.Add(Me.cbxEstado)
        Me.GroupBox3.Controls.Add(Me.LabelX12)
        Me.GroupBox3.Controls.Add(Me.cbxMunicipio)
        Me.GroupBox3.Controls.Add(Me.LabelX10)
        Me.GroupBox3.Controls.Add(Me.cbxColonia)
        Me.GroupBox3.Controls.Add(Me.LabelX9)
        Me.GroupBox3.Controls.Add(Me.cbxLocalidad)
        Me.GroupBox3.Controls.Add(Me.LabelX16)
        Me.GroupBox3.Controls.Add(Me.txtReferencia)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 230)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(600, 172)
        Me.GroupBox3.TabIndex = 90
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Domicilio"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LabelX40)
        Me.GroupBox5.Controls.Add(Me.txtNumEmpleado)
        Me.GroupBox5.Controls.Add(Me.LabelX31)
        Me.GroupBox5.Controls.Add(Me.txtNumSeguridadSocial)
        Me.GroupBox5.Controls.Add(Me.LabelX27)
        Me.GroupBox5.Controls.Add(Me.cbxDepartamento)
        Me.GroupBox5.Controls.Add(Me.LabelX28)
        Me.GroupBox5.Controls.Add(Me.cbxPuesto)
        Me.GroupBox5.Controls.Add(Me.LabelX29)
        Me.GroupBox5.Controls.Add(Me.cbxTipoRegimen)
        Me.GroupBox5.Controls.Add(Me.LabelX5)
        Me.GroupBox5.Controls.Add(Me.cbxTipoContrato)
        Me.GroupBox5.Controls.Add(Me.LabelX41)
        Me.GroupBox5.Controls.Add(Me.cbxTipoJornada)
        Me.GroupBox5.Controls.Add(Me.LabelX25)
        Me.GroupBox5.Controls.Add(Me.cbxRiesgoPuesto)
        Me.GroupBox5.Controls.Add(Me.LabelX33)
        Me.GroupBox5.Controls.Add(Me.cbxSindicalizado)
        Me.GroupBox5.Controls.Add(Me.LabelX43)
        Me.GroupBox5.Controls.Add(Me.cbxEntidadFed)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(600, 172)
        Me.GroupBox5.TabIndex = 91
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datos laborales"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LabelX20)
        Me.GroupBox4.Controls.Add(Me.chbFechaContrato)
        Me.GroupBox4.Controls.Add(Me.dtpFechaContrato)
        Me.GroupBox4.Controls.Add(Me.LabelX30)
        Me.GroupBox4.Controls.Add(Me.cbxPeriodicidadPago)
        Me.GroupBox4.Controls.Add(Me.LabelX23)
        Me.GroupBox4.Controls.Add(Me.txtSalarioBase)
        Me.GroupBox4.Controls.Add(Me.LabelX24)
        Me.GroupBox4.Controls.Add(Me.txtSalarioDiario)
        Me.GroupBox4.Controls.Add(Me.LabelX22)
        Me.GroupBox4.Controls.Add(Me.cbxBanco)
        Me.GroupBox4.Controls.Add(Me.LabelX26)
        Me.GroupBox4.Controls.Add(Me.txtCLABE)
        Me.GroupBox4.Controls.Add(Me.LabelX32)
        Me.GroupBox4.Controls.Add(Me.txtNumCtaPago)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 179)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(600, 122)
        Me.GroupBox4.TabIndex = 92
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Contrato y pago"
        '
        'lblTxtCodCliente
        '
        Me.lblTxtCodCliente.Location = New System.Drawing.Point(6, 18)
        Me.lblTxtCodCliente.Name = "lblTxtCodCliente"
        Me.lblTxtCodCliente.Size = New System.Drawing.Size(120, 22)
        Me.lblTxtCodCliente.TabIndex = 0
        Me.lblTxtCodCliente.Text = "Código:"
        '
        'txtCodigoCliente
        '
        Me.txtCodigoCliente.Border.Class = "TextBoxBorder"
        Me.txtCodigoCliente.Location = New System.Drawing.Point(128, 18)
        Me.txtCodigoCliente.Name = "txtCodigoCliente"
        Me.txtCodigoCliente.Size = New System.Drawing.Size(150, 22)
        Me.txtCodigoCliente.TabIndex = 1
        '
        'lblPersona
        '
        Me.lblPersona.Location = New System.Drawing.Point(290, 18)
        Me.lblPersona.Name = "lblPersona"
        Me.lblPersona.Size = New System.Drawing.Size(120, 22)
        Me.lblPersona.TabIndex = 2
        Me.lblPersona.Text = "Persona:"
        '
        'cbxPersona
        '
        Me.cbxPersona.DisplayMember = "Text"
        Me.cbxPersona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPersona.Items.AddRange(New Object() {Me.Fisica, Me.Moral})
        Me.cbxPersona.Location = New System.Drawing.Point(412, 18)
        Me.cbxPersona.Name = "cbxPersona"
        Me.cbxPersona.Size = New System.Drawing.Size(150, 22)
        Me.cbxPersona.TabIndex = 3
        '
        'Fisica
        '
        Me.Fisica.Text = "Física"
        '
        'Moral
        '
        Me.Moral.Text = "Moral"
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(6, 43)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(120, 22)
        Me.lblNombre.TabIndex = 4
        Me.lblNombre.Text = "* Nombre:"
        '
        'txtNombre
        '
        Me.txtNombre.Border.Class = "TextBoxBorder"
        Me.txtNombre.Location = New System.Drawing.Point(128, 43)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(434, 22)
        Me.txtNombre.TabIndex = 5
        '
        'labelX2
        '
        Me.labelX2.Location = New System.Drawing.Point(6, 68)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(120, 22)
        Me.labelX2.TabIndex = 6
        Me.labelX2.Text = "* RFC:"
        '
        'txtRFC
        '
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Location = New System.Drawing.Point(128, 68)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(150, 22)
        Me.txtRFC.TabIndex = 7
        Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFC.MaxLength = 13
        '
        'labelX3
        '
        Me.labelX3.Location = New System.Drawing.Point(290, 68)
        Me.labelX3.Name = "labelX3"
        Me.labelX3.Size = New System.Drawing.Size(120, 22)
        Me.labelX3.TabIndex = 8
        Me.labelX3.Text = "Folio RFC:"
        '
        'txtFolioRFC
        '
        Me.txtFolioRFC.Border.Class = "TextBoxBorder"
        Me.txtFolioRFC.Location = New System.Drawing.Point(412, 68)
        Me.txtFolioRFC.Name = "txtFolioRFC"
        Me.txtFolioRFC.Size = New System.Drawing.Size(150, 22)
        Me.txtFolioRFC.TabIndex = 9
        '
        'labelX4
        '
        Me.labelX4.Location = New System.Drawing.Point(6, 93)
        Me.labelX4.Name = "labelX4"
        Me.labelX4.Size = New System.Drawing.Size(120, 22)
        Me.labelX4.TabIndex = 10
        Me.labelX4.Text = "* CURP:"
        '
        'txtCURP
        '
        Me.txtCURP.Border.Class = "TextBoxBorder"
        Me.txtCURP.Location = New System.Drawing.Point(128, 93)
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Size = New System.Drawing.Size(150, 22)
        Me.txtCURP.TabIndex = 11
        Me.txtCURP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCURP.MaxLength = 18
        '
        'lblFolioCURP
        '
        Me.lblFolioCURP.Location = New System.Drawing.Point(290, 93)
        Me.lblFolioCURP.Name = "lblFolioCURP"
        Me.lblFolioCURP.Size = New System.Drawing.Size(120, 22)
        Me.lblFolioCURP.TabIndex = 12
        Me.lblFolioCURP.Text = "Folio CURP:"
        '
        'txtFolioCURP
        '
        Me.txtFolioCURP.Border.Class = "TextBoxBorder"
        Me.txtFolioCURP.Location = New System.Drawing.Point(412, 93)
        Me.txtFolioCURP.Name = "txtFolioCURP"
        Me.txtFolioCURP.Size = New System.Drawing.Size(150, 22)
        Me.txtFolioCURP.TabIndex = 13
        '
        'LabelX19
        '
        Me.LabelX19.Location = New System.Drawing.Point(6, 118)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(120, 22)
        Me.LabelX19.TabIndex = 14
        Me.LabelX19.Text = "Método de pago:"
        '
        'cbxMetodoPago
        '
        Me.cbxMetodoPago.DisplayMember = "Text"
        Me.cbxMetodoPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMetodoPago.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2})
        Me.cbxMetodoPago.Location = New System.Drawing.Point(128, 118)
        Me.cbxMetodoPago.Name = "cbxMetodoPago"
        Me.cbxMetodoPago.Size = New System.Drawing.Size(150, 22)
        Me.cbxMetodoPago.TabIndex = 15
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "ComboItem1"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "ComboItem2"
        '
        'LabelX21
        '
        Me.LabelX21.Location = New System.Drawing.Point(290, 118)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(120, 22)
        Me.LabelX21.TabIndex = 16
        Me.LabelX21.Text = "Condiciones de pago:"
        '
        'cbxCondicionesPago
        '
        Me.cbxCondicionesPago.DisplayMember = "Text"
        Me.cbxCondicionesPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCondicionesPago.Items.AddRange(New Object() {Me.ComboItem5, Me.ComboItem6})
        Me.cbxCondicionesPago.Location = New System.Drawing.Point(412, 118)
        Me.cbxCondicionesPago.Name = "cbxCondicionesPago"
        Me.cbxCondicionesPago.Size = New System.Drawing.Size(150, 22)
        Me.cbxCondicionesPago.TabIndex = 17
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "ComboItem5"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "ComboItem6"
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(6, 18)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(120, 22)
        Me.lblTelefono.TabIndex = 18
        Me.lblTelefono.Text = "Teléfono:"
        '
        'txtTelefono
        '
        Me.txtTelefono.Border.Class = "TextBoxBorder"
        Me.txtTelefono.Location = New System.Drawing.Point(128, 18)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(150, 22)
        Me.txtTelefono.TabIndex = 19
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(290, 18)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(120, 22)
        Me.LabelX1.TabIndex = 20
        Me.LabelX1.Text = "Fax:"
        '
        'txtFax
        '
        Me.txtFax.Border.Class = "TextBoxBorder"
        Me.txtFax.Location = New System.Drawing.Point(412, 18)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(150, 22)
        Me.txtFax.TabIndex = 21
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(6, 43)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(120, 22)
        Me.LabelX6.TabIndex = 22
        Me.LabelX6.Text = "Correo electrónico:"
        '
        'txtCorreo
        '
        Me.txtCorreo.Border.Class = "TextBoxBorder"
        Me.txtCorreo.Location = New System.Drawing.Point(128, 43)
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.Size = New System.Drawing.Size(150, 22)
        Me.txtCorreo.TabIndex = 23
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(290, 43)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(120, 22)
        Me.LabelX7.TabIndex = 24
        Me.LabelX7.Text = "Contacto:"
        '
        'txtContacto
        '
        Me.txtContacto.Border.Class = "TextBoxBorder"
        Me.txtContacto.Location = New System.Drawing.Point(412, 43)
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(150, 22)
        Me.txtContacto.TabIndex = 25
        '
        'LabelX15
        '
        Me.LabelX15.Location = New System.Drawing.Point(6, 18)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(120, 22)
        Me.LabelX15.TabIndex = 26
        Me.LabelX15.Text = "Calle:"
        '
        'txtCalle
        '
        Me.txtCalle.Border.Class = "TextBoxBorder"
        Me.txtCalle.Location = New System.Drawing.Point(128, 18)
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(434, 22)
        Me.txtCalle.TabIndex = 27
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(6, 43)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(120, 22)
        Me.LabelX8.TabIndex = 28
        Me.LabelX8.Text = "No. exterior:"
        '
        'txtNoExt
        '
        Me.txtNoExt.Border.Class = "TextBoxBorder"
        Me.txtNoExt.Location = New System.Drawing.Point(128, 43)
        Me.txtNoExt.Name = "txtNoExt"
        Me.txtNoExt.Size = New System.Drawing.Size(150, 22)
        Me.txtNoExt.TabIndex = 29
        '
        'LabelX17
        '
        Me.LabelX17.Location = New System.Drawing.Point(290, 43)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(120, 22)
        Me.LabelX17.TabIndex = 30
        Me.LabelX17.Text = "No. interior:"
        '
        'txtNoInt
        '
        Me.txtNoInt.Border.Class = "TextBoxBorder"
        Me.txtNoInt.Location = New System.Drawing.Point(412, 43)
        Me.txtNoInt.Name = "txtNoInt"
        Me.txtNoInt.Size = New System.Drawing.Size(150, 22)
        Me.txtNoInt.TabIndex = 31
        '
        'LabelX14
        '
        Me.LabelX14.Location = New System.Drawing.Point(6, 68)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(120, 22)
        Me.LabelX14.TabIndex = 32
        Me.LabelX14.Text = "Código postal:"
        '
        'txtCP
        '
        Me.txtCP.Border.Class = "TextBoxBorder"
        Me.txtCP.Location = New System.Drawing.Point(128, 68)
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(150, 22)
        Me.txtCP.TabIndex = 33
        Me.txtCP.MaxLength = 5
        '
        'LabelX11
        '
        Me.LabelX11.Location = New System.Drawing.Point(290, 68)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(120, 22)
        Me.LabelX11.TabIndex = 34
        Me.LabelX11.Text = "País:"
        '
        'txtPais
        '
        Me.txtPais.Border.Class = "TextBoxBorder"
        Me.txtPais.Location = New System.Drawing.Point(412, 68)
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(150, 22)
        Me.txtPais.TabIndex = 35
        Me.txtPais.Text = "México"
        '
        'LabelX13
        '
        Me.LabelX13.Location = New System.Drawing.Point(6, 93)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(120, 22)
        Me.LabelX13.TabIndex = 36
        Me.LabelX13.Text = "Estado:"
        '
        'cbxEstado
        '
        Me.cbxEstado.DisplayMember = "Text"
        Me.cbxEstado.Location = New System.Drawing.Point(128, 93)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.Size = New System.Drawing.Size(150, 22)
        Me.cbxEstado.TabIndex = 37
        '
        'LabelX12
        '
        Me.LabelX12.Location = New System.Drawing.Point(290, 93)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(120, 22)
        Me.LabelX12.TabIndex = 38
        Me.LabelX12.Text = "Municipio:"
        '
        'cbxMunicipio
        '
        Me.cbxMunicipio.DisplayMember = "Text"
        Me.cbxMunicipio.Location = New System.Drawing.Point(412, 93)
        Me.cbxMunicipio.Name = "cbxMunicipio"
        Me.cbxMunicipio.Size = New System.Drawing.Size(150, 22)
        Me.cbxMunicipio.TabIndex = 39
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(6, 118)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(120, 22)
        Me.LabelX10.TabIndex = 40
        Me.LabelX10.Text = "Colonia:"
        '
        'cbxColonia
        '
        Me.cbxColonia.DisplayMember = "Text"
        Me.cbxColonia.Location = New System.Drawing.Point(128, 118)
        Me.cbxColonia.Name = "cbxColonia"
        Me.cbxColonia.Size = New System.Drawing.Size(150, 22)
        Me.cbxColonia.TabIndex = 41
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(290, 118)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(120, 22)
        Me.LabelX9.TabIndex = 42
        Me.LabelX9.Text = "Localidad:"
        '
        'cbxLocalidad
        '
        Me.cbxLocalidad.DisplayMember = "Text"
        Me.cbxLocalidad.Location = New System.Drawing.Point(412, 118)
        Me.cbxLocalidad.Name = "cbxLocalidad"
        Me.cbxLocalidad.Size = New System.Drawing.Size(150, 22)
        Me.cbxLocalidad.TabIndex = 43
        '
        'LabelX16
        '
        Me.LabelX16.Location = New System.Drawing.Point(6, 143)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(120, 22)
        Me.LabelX16.TabIndex = 44
        Me.LabelX16.Text = "Referencia:"
        '
        'txtReferencia
        '
        Me.txtReferencia.Border.Class = "TextBoxBorder"
        Me.txtReferencia.Location = New System.Drawing.Point(128, 143)
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(434, 22)
        Me.txtReferencia.TabIndex = 45
        '
        'LabelX40
        '
        Me.LabelX40.Location = New System.Drawing.Point(6, 18)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(120, 22)
        Me.LabelX40.TabIndex = 46
        Me.LabelX40.Text = "Núm. de empleado:"
        '
        'txtNumEmpleado
        '
        Me.txtNumEmpleado.Border.Class = "TextBoxBorder"
        Me.txtNumEmpleado.Location = New System.Drawing.Point(128, 18)
        Me.txtNumEmpleado.Name = "txtNumEmpleado"
        Me.txtNumEmpleado.Size = New System.Drawing.Size(150, 22)
        Me.txtNumEmpleado.TabIndex = 47
        '
        'LabelX31
        '
        Me.LabelX31.Location = New System.Drawing.Point(290, 18)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(120, 22)
        Me.LabelX31.TabIndex = 48
        Me.LabelX31.Text = "Núm. seguridad social:"
        '
        'txtNumSeguridadSocial
        '
        Me.txtNumSeguridadSocial.Border.Class = "TextBoxBorder"
        Me.txtNumSeguridadSocial.Location = New System.Drawing.Point(412, 18)
        Me.txtNumSeguridadSocial.Name = "txtNumSeguridadSocial"
        Me.txtNumSeguridadSocial.Size = New System.Drawing.Size(150, 22)
        Me.txtNumSeguridadSocial.TabIndex = 49
        Me.txtNumSeguridadSocial.MaxLength = 15
        '
        'LabelX27
        '
        Me.LabelX27.Location = New System.Drawing.Point(6, 43)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(120, 22)
        Me.LabelX27.TabIndex = 50
        Me.LabelX27.Text = "Departamento:"
        '
        'cbxDepartamento
        '
        Me.cbxDepartamento.DisplayMember = "Text"
        Me.cbxDepartamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDepartamento.Items.AddRange(New Object() {Me.ComboItem28, Me.ComboItem29, Me.ComboItem30, Me.ComboItem31, Me.ComboItem32})
        Me.cbxDepartamento.Location = New System.Drawing.Point(128, 43)
        Me.cbxDepartamento.Name = "cbxDepartamento"
        Me.cbxDepartamento.Size = New System.Drawing.Size(150, 22)
        Me.cbxDepartamento.TabIndex = 51
        '
        'ComboItem28
        '
        Me.ComboItem28.Text = "ComboItem28"
        '
        'ComboItem29
        '
        Me.ComboItem29.Text = "ComboItem29"
        '
        'ComboItem30
        '
        Me.ComboItem30.Text = "ComboItem30"
        '
        'ComboItem31
        '
        Me.ComboItem31.Text = "ComboItem31"
        '
        'ComboItem32
        '
        Me.ComboItem32.Text = "ComboItem32"
        '
        'LabelX28
        '
        Me.LabelX28.Location = New System.Drawing.Point(290, 43)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(120, 22)
        Me.LabelX28.TabIndex = 52
        Me.LabelX28.Text = "Puesto:"
        '
        'cbxPuesto
        '
        Me.cbxPuesto.DisplayMember = "Text"
        Me.cbxPuesto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPuesto.Items.AddRange(New Object() {Me.ComboItem18, Me.ComboItem19, Me.ComboItem20, Me.ComboItem21, Me.ComboItem22})
        Me.cbxPuesto.Location = New System.Drawing.Point(412, 43)
        Me.cbxPuesto.Name = "cbxPuesto"
        Me.cbxPuesto.Size = New System.Drawing.Size(150, 22)
        Me.cbxPuesto.TabIndex = 53
        '
        'ComboItem18
        '
        Me.ComboItem18.Text = "ComboItem18"
        '
        'ComboItem19
        '
        Me.ComboItem19.Text = "ComboItem19"
        '
        'ComboItem20
        '
        Me.ComboItem20.Text = "ComboItem20"
        '
        'ComboItem21
        '
        Me.ComboItem21.Text = "ComboItem21"
        '
        'ComboItem22
        '
        Me.ComboItem22.Text = "ComboItem22"
        '
        'LabelX29
        '
        Me.LabelX29.Location = New System.Drawing.Point(6, 68)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(120, 22)
        Me.LabelX29.TabIndex = 54
        Me.LabelX29.Text = "Tipo de régimen:"
        '
        'cbxTipoRegimen
        '
        Me.cbxTipoRegimen.DisplayMember = "Text"
        Me.cbxTipoRegimen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoRegimen.Location = New System.Drawing.Point(128, 68)
        Me.cbxTipoRegimen.Name = "cbxTipoRegimen"
        Me.cbxTipoRegimen.Size = New System.Drawing.Size(434, 22)
        Me.cbxTipoRegimen.TabIndex = 55
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(6, 93)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(120, 22)
        Me.LabelX5.TabIndex = 56
        Me.LabelX5.Text = "Tipo de contrato:"
        '
        'cbxTipoContrato
        '
        Me.cbxTipoContrato.DisplayMember = "Text"
        Me.cbxTipoContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoContrato.Items.AddRange(New Object() {Me.ComboItem3, Me.ComboItem4, Me.ComboItem7, Me.ComboItem8, Me.ComboItem9})
        Me.cbxTipoContrato.Location = New System.Drawing.Point(128, 93)
        Me.cbxTipoContrato.Name = "cbxTipoContrato"
        Me.cbxTipoContrato.Size = New System.Drawing.Size(434, 22)
        Me.cbxTipoContrato.TabIndex = 57
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "ComboItem3"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "ComboItem4"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "ComboItem7"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "ComboItem8"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "ComboItem9"
        '
        'LabelX41
        '
        Me.LabelX41.Location = New System.Drawing.Point(6, 118)
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.Size = New System.Drawing.Size(120, 22)
        Me.LabelX41.TabIndex = 58
        Me.LabelX41.Text = "Tipo de jornada:"
        '
        'cbxTipoJornada
        '
        Me.cbxTipoJornada.DisplayMember = "Text"
        Me.cbxTipoJornada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoJornada.Items.AddRange(New Object() {Me.ComboItem10, Me.ComboItem11, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14, Me.ComboItem15, Me.ComboItem16, Me.ComboItem17})
        Me.cbxTipoJornada.Location = New System.Drawing.Point(128, 118)
        Me.cbxTipoJornada.Name = "cbxTipoJornada"
        Me.cbxTipoJornada.Size = New System.Drawing.Size(150, 22)
        Me.cbxTipoJornada.TabIndex = 59
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "ComboItem10"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "ComboItem11"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "ComboItem12"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "ComboItem13"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "ComboItem14"
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "ComboItem15"
        '
        'ComboItem16
        '
        Me.ComboItem16.Text = "ComboItem16"
        '
        'ComboItem17
        '
        Me.ComboItem17.Text = "ComboItem17"
        '
        'LabelX25
        '
        Me.LabelX25.Location = New System.Drawing.Point(290, 118)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(120, 22)
        Me.LabelX25.TabIndex = 60
        Me.LabelX25.Text = "Riesgo del puesto:"
        '
        'cbxRiesgoPuesto
        '
        Me.cbxRiesgoPuesto.DisplayMember = "Text"
        Me.cbxRiesgoPuesto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRiesgoPuesto.Items.AddRange(New Object() {Me.ComboItem23, Me.ComboItem24, Me.ComboItem25, Me.ComboItem26, Me.ComboItem27})
        Me.cbxRiesgoPuesto.Location = New System.Drawing.Point(412, 118)
        Me.cbxRiesgoPuesto.Name = "cbxRiesgoPuesto"
        Me.cbxRiesgoPuesto.Size = New System.Drawing.Size(150, 22)
        Me.cbxRiesgoPuesto.TabIndex = 61
        '
        'ComboItem23
        '
        Me.ComboItem23.Text = "Clase I"
        '
        'ComboItem24
        '
        Me.ComboItem24.Text = "Clase II"
        '
        'ComboItem25
        '
        Me.ComboItem25.Text = "Clase III"
        '
        'ComboItem26
        '
        Me.ComboItem26.Text = "Clase IV"
        '
        'ComboItem27
        '
        Me.ComboItem27.Text = "Clase V"
        '
        'LabelX33
        '
        Me.LabelX33.Location = New System.Drawing.Point(6, 143)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(120, 22)
        Me.LabelX33.TabIndex = 62
        Me.LabelX33.Text = "Sindicalizado:"
        '
        'cbxSindicalizado
        '
        Me.cbxSindicalizado.DisplayMember = "Text"
        Me.cbxSindicalizado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSindicalizado.Items.AddRange(New Object() {Me.ComboItem42, Me.ComboItem43})
        Me.cbxSindicalizado.Location = New System.Drawing.Point(128, 143)
        Me.cbxSindicalizado.Name = "cbxSindicalizado"
        Me.cbxSindicalizado.Size = New System.Drawing.Size(150, 22)
        Me.cbxSindicalizado.TabIndex = 63
        '
        'ComboItem42
        '
        Me.ComboItem42.Text = "Sí"
        '
        'ComboItem43
        '
        Me.ComboItem43.Text = "No"
        '
        'LabelX43
        '
        Me.LabelX43.Location = New System.Drawing.Point(290, 143)
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.Size = New System.Drawing.Size(120, 22)
        Me.LabelX43.TabIndex = 64
        Me.LabelX43.Text = "Entidad federativa:"
        '
        'cbxEntidadFed
        '
        Me.cbxEntidadFed.DisplayMember = "Text"
        Me.cbxEntidadFed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEntidadFed.Location = New System.Drawing.Point(412, 143)
        Me.cbxEntidadFed.Name = "cbxEntidadFed"
        Me.cbxEntidadFed.Size = New System.Drawing.Size(150, 22)
        Me.cbxEntidadFed.TabIndex = 65
        '
        'LabelX20
        '
        Me.LabelX20.Location = New System.Drawing.Point(6, 18)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(120, 22)
        Me.LabelX20.TabIndex = 66
        Me.LabelX20.Text = "Fecha de contrato:"
        '
        'chbFechaContrato
        '
        Me.chbFechaContrato.Location = New System.Drawing.Point(128, 21)
        Me.chbFechaContrato.Name = "chbFechaContrato"
        Me.chbFechaContrato.Size = New System.Drawing.Size(18, 17)
        Me.chbFechaContrato.TabIndex = 67
        '
        'dtpFechaContrato
        '
        Me.dtpFechaContrato.ButtonDropDown.Visible = True
        Me.dtpFechaContrato.Enabled = False
        Me.dtpFechaContrato.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.dtpFechaContrato.Location = New System.Drawing.Point(150, 18)
        Me.dtpFechaContrato.Name = "dtpFechaContrato"
        Me.dtpFechaContrato.Size = New System.Drawing.Size(128, 22)
        Me.dtpFechaContrato.TabIndex = 68
        '
        'LabelX30
        '
        Me.LabelX30.Location = New System.Drawing.Point(290, 18)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(120, 22)
        Me.LabelX30.TabIndex = 69
        Me.LabelX30.Text = "Periodicidad de pago:"
        '
        'cbxPeriodicidadPago
        '
        Me.cbxPeriodicidadPago.DisplayMember = "Text"
        Me.cbxPeriodicidadPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPeriodicidadPago.Items.AddRange(New Object() {Me.ComboItem33, Me.ComboItem34, Me.ComboItem35, Me.ComboItem36, Me.ComboItem37, Me.ComboItem38, Me.ComboItem39, Me.ComboItem40, Me.ComboItem41})
        Me.cbxPeriodicidadPago.Location = New System.Drawing.Point(412, 18)
        Me.cbxPeriodicidadPago.Name = "cbxPeriodicidadPago"
        Me.cbxPeriodicidadPago.Size = New System.Drawing.Size(150, 22)
        Me.cbxPeriodicidadPago.TabIndex = 70
        '
        'ComboItem33
        '
        Me.ComboItem33.Text = "Diario"
        '
        'ComboItem34
        '
        Me.ComboItem34.Text = "Semanal"
        '
        'ComboItem35
        '
        Me.ComboItem35.Text = "Catorcenal"
        '
        'ComboItem36
        '
        Me.ComboItem36.Text = "Quincenal"
        '
        'ComboItem37
        '
        Me.ComboItem37.Text = "Mensual"
        '
        'ComboItem38
        '
        Me.ComboItem38.Text = "Bimestral"
        '
        'ComboItem39
        '
        Me.ComboItem39.Text = "Unidad obra"
        '
        'ComboItem40
        '
        Me.ComboItem40.Text = "Comisión"
        '
        'ComboItem41
        '
        Me.ComboItem41.Text = "Precio alzado"
        '
        'LabelX23
        '
        Me.LabelX23.Location = New System.Drawing.Point(6, 43)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(120, 22)
        Me.LabelX23.TabIndex = 71
        Me.LabelX23.Text = "* Salario base:"
        '
        'txtSalarioBase
        '
        Me.txtSalarioBase.Border.Class = "TextBoxBorder"
        Me.txtSalarioBase.Location = New System.Drawing.Point(128, 43)
        Me.txtSalarioBase.Name = "txtSalarioBase"
        Me.txtSalarioBase.Size = New System.Drawing.Size(150, 22)
        Me.txtSalarioBase.TabIndex = 72
        '
        'LabelX24
        '
        Me.LabelX24.Location = New System.Drawing.Point(290, 43)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(120, 22)
        Me.LabelX24.TabIndex = 73
        Me.LabelX24.Text = "* Salario diario:"
        '
        'txtSalarioDiario
        '
        Me.txtSalarioDiario.Border.Class = "TextBoxBorder"
        Me.txtSalarioDiario.Location = New System.Drawing.Point(412, 43)
        Me.txtSalarioDiario.Name = "txtSalarioDiario"
        Me.txtSalarioDiario.Size = New System.Drawing.Size(150, 22)
        Me.txtSalarioDiario.TabIndex = 74
        '
        'LabelX22
        '
        Me.LabelX22.Location = New System.Drawing.Point(6, 68)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(120, 22)
        Me.LabelX22.TabIndex = 75
        Me.LabelX22.Text = "Banco:"
        '
        'cbxBanco
        '
        Me.cbxBanco.DisplayMember = "Text"
        Me.cbxBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBanco.Location = New System.Drawing.Point(128, 68)
        Me.cbxBanco.Name = "cbxBanco"
        Me.cbxBanco.Size = New System.Drawing.Size(150, 22)
        Me.cbxBanco.TabIndex = 76
        '
        'LabelX26
        '
        Me.LabelX26.Location = New System.Drawing.Point(290, 68)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(120, 22)
        Me.LabelX26.TabIndex = 77
        Me.LabelX26.Text = "Cuenta o CLABE:"
        '
        'txtCLABE
        '
        Me.txtCLABE.Border.Class = "TextBoxBorder"
        Me.txtCLABE.Location = New System.Drawing.Point(412, 68)
        Me.txtCLABE.Name = "txtCLABE"
        Me.txtCLABE.Size = New System.Drawing.Size(150, 22)
        Me.txtCLABE.TabIndex = 78
        Me.txtCLABE.MaxLength = 18
        '
        'LabelX32
        '
        Me.LabelX32.Location = New System.Drawing.Point(6, 93)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(120, 22)
        Me.LabelX32.TabIndex = 79
        Me.LabelX32.Text = "Núm. cuenta de pago:"
        '
        'txtNumCtaPago
        '
        Me.txtNumCtaPago.Border.Class = "TextBoxBorder"
        Me.txtNumCtaPago.Location = New System.Drawing.Point(128, 93)
        Me.txtNumCtaPago.Name = "txtNumCtaPago"
        Me.txtNumCtaPago.Size = New System.Drawing.Size(150, 22)
        Me.txtNumCtaPago.TabIndex = 80
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.Location = New System.Drawing.Point(8, 6)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(300, 26)
        Me.lblTitulo.TabIndex = 81
        Me.lblTitulo.Text = "Nuevo Empleado"
        '
        'LabelX34
        '
        Me.LabelX34.Location = New System.Drawing.Point(330, 8)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(60, 22)
        Me.LabelX34.TabIndex = 82
        Me.LabelX34.Text = "Empresa:"
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.Location = New System.Drawing.Point(395, 8)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(215, 22)
        Me.cbxEmpresa.TabIndex = 83
        '
        'LabelX18
        '
        Me.LabelX18.Location = New System.Drawing.Point(8, 496)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(400, 22)
        Me.LabelX18.TabIndex = 84
        Me.LabelX18.Text = "Los campos marcados con un asterisco (*) son obligatorios"
        Me.LabelX18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        'btnGuardarYAgregar
        '
        Me.btnGuardarYAgregar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardarYAgregar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnGuardarYAgregar.Location = New System.Drawing.Point(284, 520)
        Me.btnGuardarYAgregar.Name = "btnGuardarYAgregar"
        Me.btnGuardarYAgregar.Size = New System.Drawing.Size(140, 28)
        Me.btnGuardarYAgregar.TabIndex = 85
        Me.btnGuardarYAgregar.Text = "Guardar y agregar otro"
        '
        'saveButton
        '
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Location = New System.Drawing.Point(428, 520)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(90, 28)
        Me.saveButton.TabIndex = 86
        Me.saveButton.Text = "Guardar"
        '
        'cancelButton
        '
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(522, 520)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(90, 28)
        Me.cancelButton.TabIndex = 87
        Me.cancelButton.Text = "Cancelar"
        '
        'EmpleadoNuevoControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelEx1)
        Me.Name = "EmpleadoNuevoControl"
        Me.Size = New System.Drawing.Size(620, 556)
        CType(Me.dtpFechaContrato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.panelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
