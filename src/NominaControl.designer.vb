Partial Class NominaControl
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NominaControl))
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.btnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.btnVistaPreeliminar = New DevComponents.DotNetBar.ButtonX()
        Me.btnPago = New DevComponents.DotNetBar.ButtonX()
        Me.btnInfPago = New DevComponents.DotNetBar.ButtonX()
        Me.btnOrigenRecurso = New DevComponents.DotNetBar.ButtonX()
        Me.btnSeparacion = New DevComponents.DotNetBar.ButtonX()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxBanco = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtCLABE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCURP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxTipoRegimen = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtNumSeguridadSocial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFCempelado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNumEmpleado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSalarioBase = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSalarioDiario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxTipoJornada = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxTipoContrato = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxPeriodicidadPago = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtFechaRelacionLaboral = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxDepartamento = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxPuesto = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.dtpFechaFin = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpFechaInicio = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpFechaPago = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtNumDiasPagados = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxRiesgoPuesto = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtCorreo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxAntiguedad = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.comboItem18 = New DevComponents.Editors.ComboItem()
        Me.comboItem16 = New DevComponents.Editors.ComboItem()
        Me.comboItem17 = New DevComponents.Editors.ComboItem()
        Me.superTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.superTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.superTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.superTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.superTabItem6 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.lblOtrosPagos = New DevComponents.DotNetBar.LabelX()
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX()
        Me.lblPerSeparacion = New DevComponents.DotNetBar.LabelX()
        Me.MetroStatusBar1 = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.lblEstatus = New DevComponents.DotNetBar.LabelItem()
        Me.pbFactura = New DevComponents.DotNetBar.ProgressBarItem()
        Me.lblDedOtras = New DevComponents.DotNetBar.LabelX()
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.chbGenerarPDF = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxSucursales = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chbSucursal = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxImpresora = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtObservacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.txtRegistroPatronal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxSerie = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.txtFolio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtpHora = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblHora = New DevComponents.DotNetBar.LabelX()
        Me.lbxEmpresa = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.chbImprimir = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TabEmpresa = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lblAntiguedad = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.cbxSindicalizado = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.cbxEntidadFed = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.lbxInfEmpleado = New DevComponents.DotNetBar.LabelX()
        Me.TabEmpleado = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.LabelX42 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.chbAutoEmail = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TabInfoPago = New DevComponents.DotNetBar.SuperTabItem()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.lblDedImpuestos = New DevComponents.DotNetBar.LabelX()
        Me.lblPerSueldos = New DevComponents.DotNetBar.LabelX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.lblIncapacidades = New DevComponents.DotNetBar.LabelX()
        Me.lblTotalDeducciones = New DevComponents.DotNetBar.LabelX()
        Me.lblTotalPercepciones = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.lblTotal = New DevComponents.DotNetBar.Controls.ReflectionLabel()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.ReflectionLabel7 = New DevComponents.DotNetBar.Controls.ReflectionLabel()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX47 = New DevComponents.DotNetBar.LabelX()
        Me.lblSumaPercepciones = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dgvPercepciones = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Eliminar0 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.clavePercepcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.conceptoPercepcion = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.codigoPercepcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoPercepcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Percepcion = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
        Me.importeGravadoPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importeExentoPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importeGravadoPer0 = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.importeExentoPer0 = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.stiPercepciones = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.txtSubsidioCausado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblSubsidioCausado = New DevComponents.DotNetBar.LabelX()
        Me.LabelX51 = New DevComponents.DotNetBar.LabelX()
        Me.lblSumaOtrosPagos = New DevComponents.DotNetBar.LabelX()
        Me.LabelX52 = New DevComponents.DotNetBar.LabelX()
        Me.dgvOtrosPagos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.EliminarOtrosPagos = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.claveOtrosPagos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.conceptoOtrosPagos = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.codigoOtrosPagos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoOtrosPagos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OtrosPagos = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
        Me.importeOtr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stiOtrosPagos = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX48 = New DevComponents.DotNetBar.LabelX()
        Me.lblSumaDeducciones = New DevComponents.DotNetBar.LabelX()
        Me.dgvDeducciones = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Eliminar1 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.claveDeduccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.conceptoDeduccion = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.codigoDeduccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoDeduccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Deducciones = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
        Me.importeDed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.stiDeducciones = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX50 = New DevComponents.DotNetBar.LabelX()
        Me.lblSumaHorasExtra = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.dgvHorasExtra = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.rowPercepcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar3 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.diasHoras0 = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.diasHoras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.horasExtra0 = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.horasExtra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoHoras = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.importeHoras0 = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.importeHoras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stiHorasExtra = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX49 = New DevComponents.DotNetBar.LabelX()
        Me.lblSumaIncapacidades = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.dgvIncapacidades = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Eliminar2 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.diasIncapacidad0 = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.diasIncapacidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoIncapacidad = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.descuentoIncapacidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuentoIncapacidad0 = New DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn()
        Me.stiIncapacidades = New DevComponents.DotNetBar.SuperTabItem()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.lblPerJubilacion = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.lblHorasExtra = New DevComponents.DotNetBar.LabelX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem11 = New DevComponents.DotNetBar.SuperTabItem()
        CType(Me.dtpFechaFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFechaInicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFechaPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel7.SuspendLayout()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpHora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.dgvPercepciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.PanelEx6.SuspendLayout()
        CType(Me.dgvOtrosPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        CType(Me.dgvDeducciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        CType(Me.dgvHorasExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.dgvIncapacidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'btnCliente
        '
        Me.btnCliente.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCliente.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010BaseAlt
        Me.btnCliente.Image = CType(resources.GetObject("btnCliente.Image"), System.Drawing.Image)
        Me.btnCliente.Location = New System.Drawing.Point(619, 6)
        Me.btnCliente.Name = "btnCliente"
        Me.btnCliente.Size = New System.Drawing.Size(88, 23)
        Me.btnCliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.SuperTooltip1.SetSuperTooltip(Me.btnCliente, New DevComponents.DotNetBar.SuperTooltipInfo("Introducir datos del cliente", "Nota: Una vez agregado un cliente, puede modificar y guardar los datos de su cli" & _
                    "ente dando clic nuevamente.", "Agregue un receptor buscando en su catalogo de clientes. Los clientes tienen que" & _
                    " ser agregados previamente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), Global.My.Resources.Resources.Cliente32, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, True, True, New System.Drawing.Size(300, 100)))
        Me.btnCliente.TabIndex = 0
        Me.btnCliente.Text = "Empleado"
        Me.btnCliente.Tooltip = "Agregue un empleado de su catálogo de empleados."
        '
        'btnVistaPreeliminar
        '
        Me.btnVistaPreeliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVistaPreeliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVistaPreeliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010BaseAlt
        Me.btnVistaPreeliminar.Image = CType(resources.GetObject("btnVistaPreeliminar.Image"), System.Drawing.Image)
        Me.btnVistaPreeliminar.Location = New System.Drawing.Point(605, 472)
        Me.btnVistaPreeliminar.Name = "btnVistaPreeliminar"
        Me.btnVistaPreeliminar.Size = New System.Drawing.Size(88, 29)
        Me.btnVistaPreeliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.SuperTooltip1.SetSuperTooltip(Me.btnVistaPreeliminar, New DevComponents.DotNetBar.SuperTooltipInfo("Muestra una vista previa del comprobante", "NOTA: Este documento NO TIENE VALIDEZ", "Genera en una vista prelimnar de su comprobante en forma impresa.", Global.My.Resources.Resources.NotaCredito, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.btnVistaPreeliminar.TabIndex = 23
        Me.btnVistaPreeliminar.Text = "Vista prev."
        '
        'btnPago
        '
        Me.btnPago.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPago.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010BaseAlt
        Me.btnPago.Image = Global.My.Resources.Resources.Pago
        Me.btnPago.Location = New System.Drawing.Point(512, 472)
        Me.btnPago.Name = "btnPago"
        Me.btnPago.Size = New System.Drawing.Size(88, 29)
        Me.btnPago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.SuperTooltip1.SetSuperTooltip(Me.btnPago, New DevComponents.DotNetBar.SuperTooltipInfo("Agregar detalles del pago", "", "Define detalles relacionados al pago del comprobante, como: tipo, condiciones, me" & _
                    "todo, número de cuenta, banco y demás.", Global.My.Resources.Resources.total_plan_cost, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.btnPago.TabIndex = 22
        Me.btnPago.Text = "Def. pago"
        '
        'btnInfPago
        '
        Me.btnInfPago.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnInfPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInfPago.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010BaseAlt
        Me.btnInfPago.Image = Global.My.Resources.Resources.money_dollar2
        Me.btnInfPago.Location = New System.Drawing.Point(449, 6)
        Me.btnInfPago.Name = "btnInfPago"
        Me.btnInfPago.Size = New System.Drawing.Size(110, 23)
        Me.btnInfPago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.SuperTooltip1.SetSuperTooltip(Me.btnInfPago, New DevComponents.DotNetBar.SuperTooltipInfo("Introducir datos del cliente", "Nota: Una vez agregado un cliente, puede modificar y guardar los datos de su cli" & _
                    "ente dando clic nuevamente.", "Agregue un receptor buscando en su catalogo de clientes. Los clientes tienen que" & _
                    " ser agregados previamente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), Global.My.Resources.Resources.Cliente32, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, True, True, New System.Drawing.Size(300, 100)))
        Me.btnInfPago.TabIndex = 0
        Me.btnInfPago.Text = "Inf. Pago Previa"
        Me.btnInfPago.Tooltip = "Agregue la información de pago de nómina de otros recibos de nómina creados anteri" & _
            "ormente."
        Me.btnInfPago.Visible = False
        '
        'btnOrigenRecurso
        '
        Me.btnOrigenRecurso.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOrigenRecurso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOrigenRecurso.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010BaseAlt
        Me.btnOrigenRecurso.Image = Global.My.Resources.Resources.coins_in_hand1
        Me.btnOrigenRecurso.Location = New System.Drawing.Point(597, 124)
        Me.btnOrigenRecurso.Name = "btnOrigenRecurso"
        Me.btnOrigenRecurso.Size = New System.Drawing.Size(110, 23)
        Me.btnOrigenRecurso.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.SuperTooltip1.SetSuperTooltip(Me.btnOrigenRecurso, New DevComponents.DotNetBar.SuperTooltipInfo("Introducir datos del cliente", "Nota: Una vez agregado un cliente, puede modificar y guardar los datos de su cli" & _
                    "ente dando clic nuevamente.", "Agregue un receptor buscando en su catalogo de clientes. Los clientes tienen que" & _
                    " ser agregados previamente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), Global.My.Resources.Resources.Cliente32, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow, True, True, New System.Drawing.Size(300, 100)))
        Me.btnOrigenRecurso.TabIndex = 16
        Me.btnOrigenRecurso.Text = "Origen recurso"
        Me.btnOrigenRecurso.Tooltip = "Agregue la información de pago de nómina de otros recibos de nómina creados anteri" & _
            "ormente."
        '
        'btnSeparacion
        '
        Me.btnSeparacion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSeparacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSeparacion.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2010BaseAlt
        Me.btnSeparacion.Image = CType(resources.GetObject("btnSeparacion.Image"), System.Drawing.Image)
        Me.btnSeparacion.Location = New System.Drawing.Point(418, 472)
        Me.btnSeparacion.Name = "btnSeparacion"
        Me.btnSeparacion.Size = New System.Drawing.Size(88, 29)
        Me.btnSeparacion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.SuperTooltip1.SetSuperTooltip(Me.btnSeparacion, New DevComponents.DotNetBar.SuperTooltipInfo("Agregar detalles del pago", "", "Define detalles relacionados al pago del comprobante, como: tipo, condiciones, me" & _
                    "todo, número de cuenta, banco y demás.", Global.My.Resources.Resources.total_plan_cost, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.btnSeparacion.TabIndex = 28
        Me.btnSeparacion.Text = "Sep. Indem."
        '
        'cbxBanco
        '
        Me.cbxBanco.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxBanco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxBanco.DisplayMember = "Text"
        Me.cbxBanco.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBanco.FormattingEnabled = True
        Me.cbxBanco.ItemHeight = 14
        Me.cbxBanco.Location = New System.Drawing.Point(340, 110)
        Me.cbxBanco.Name = "cbxBanco"
        Me.cbxBanco.Size = New System.Drawing.Size(150, 20)
        Me.cbxBanco.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxBanco.TabIndex = 20
        Me.cbxBanco.Tag = "Atributo opcional para la expresión del Banco conforme al catálogo, donde se reali" & _
            "za un depósito de nómina."
        Me.ToolTip1.SetToolTip(Me.cbxBanco, "Atributo opcional para la expresión del Banco conforme al catálogo, donde se real" & _
                "iza un depósito de nómina.")
        '
        'txtCLABE
        '
        Me.txtCLABE.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCLABE.Border.Class = "TextBoxBorder"
        Me.txtCLABE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCLABE.ForeColor = System.Drawing.Color.Black
        Me.txtCLABE.Location = New System.Drawing.Point(340, 134)
        Me.txtCLABE.MaxLength = 18
        Me.txtCLABE.Name = "txtCLABE"
        Me.txtCLABE.Size = New System.Drawing.Size(150, 20)
        Me.txtCLABE.TabIndex = 22
        Me.txtCLABE.Tag = "Atributo opcional para la expresión de la CLABE."
        Me.ToolTip1.SetToolTip(Me.txtCLABE, "Atributo opcional para la expresión de la CLABE.")
        '
        'txtCURP
        '
        Me.txtCURP.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCURP.Border.Class = "TextBoxBorder"
        Me.txtCURP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCURP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCURP.ForeColor = System.Drawing.Color.Black
        Me.txtCURP.Location = New System.Drawing.Point(101, 85)
        Me.txtCURP.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCURP.MaxLength = 18
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Size = New System.Drawing.Size(148, 20)
        Me.txtCURP.TabIndex = 7
        Me.txtCURP.Tag = "requerido"
        Me.ToolTip1.SetToolTip(Me.txtCURP, "Atributo requerido para la expresión de la CURP del trabajador.")
        '
        'cbxTipoRegimen
        '
        Me.cbxTipoRegimen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxTipoRegimen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxTipoRegimen.DisplayMember = "Text"
        Me.cbxTipoRegimen.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipoRegimen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoRegimen.DropDownWidth = 250
        Me.cbxTipoRegimen.FormattingEnabled = True
        Me.cbxTipoRegimen.IntegralHeight = False
        Me.cbxTipoRegimen.ItemHeight = 14
        Me.cbxTipoRegimen.Location = New System.Drawing.Point(101, 110)
        Me.cbxTipoRegimen.Name = "cbxTipoRegimen"
        Me.cbxTipoRegimen.Size = New System.Drawing.Size(148, 20)
        Me.cbxTipoRegimen.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxTipoRegimen.TabIndex = 9
        Me.cbxTipoRegimen.Tag = "requerido"
        Me.ToolTip1.SetToolTip(Me.cbxTipoRegimen, "Atributo requerido para la expresión de la clave del régimen por el cual se tiene " & _
                "contratado al trabajador, conforme al catálogo publicado en el portal del SAT en" & _
                " internet.")
        '
        'txtNumSeguridadSocial
        '
        Me.txtNumSeguridadSocial.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNumSeguridadSocial.Border.Class = "TextBoxBorder"
        Me.txtNumSeguridadSocial.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumSeguridadSocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumSeguridadSocial.ForeColor = System.Drawing.Color.Black
        Me.txtNumSeguridadSocial.Location = New System.Drawing.Point(101, 135)
        Me.txtNumSeguridadSocial.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNumSeguridadSocial.MaxLength = 15
        Me.txtNumSeguridadSocial.Name = "txtNumSeguridadSocial"
        Me.txtNumSeguridadSocial.Size = New System.Drawing.Size(148, 20)
        Me.txtNumSeguridadSocial.TabIndex = 11
        Me.txtNumSeguridadSocial.Tag = "Atributo opcional para la expresión del número de seguridad social aplicable al t" & _
            "rabajador."
        Me.ToolTip1.SetToolTip(Me.txtNumSeguridadSocial, "Atributo opcional para la expresión del número de seguridad social aplicable al t" & _
                "rabajador.")
        '
        'txtRFCempelado
        '
        Me.txtRFCempelado.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRFCempelado.Border.Class = "TextBoxBorder"
        Me.txtRFCempelado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCempelado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFCempelado.ForeColor = System.Drawing.Color.Black
        Me.txtRFCempelado.Location = New System.Drawing.Point(101, 60)
        Me.txtRFCempelado.MaxLength = 13
        Me.txtRFCempelado.Name = "txtRFCempelado"
        Me.txtRFCempelado.Size = New System.Drawing.Size(148, 20)
        Me.txtRFCempelado.TabIndex = 5
        Me.txtRFCempelado.Tag = "requerido"
        Me.ToolTip1.SetToolTip(Me.txtRFCempelado, "Clave del Registro Federal de Contribuyentes del empleado.")
        '
        'txtNumEmpleado
        '
        Me.txtNumEmpleado.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNumEmpleado.Border.Class = "TextBoxBorder"
        Me.txtNumEmpleado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtNumEmpleado.ButtonCustom.Image = Global.My.Resources.Resources.magnifier1
        Me.txtNumEmpleado.ButtonCustom.Shortcut = DevComponents.DotNetBar.eShortcut.F1
        Me.txtNumEmpleado.ButtonCustom.Visible = True
        '
        '
        '
        Me.txtNumEmpleado.ButtonCustom2.Image = Global.My.Resources.Resources.magnifier1
        Me.txtNumEmpleado.ButtonCustom2.Text = "Agragar por número"
        Me.txtNumEmpleado.ForeColor = System.Drawing.Color.Black
        Me.txtNumEmpleado.Location = New System.Drawing.Point(101, 35)
        Me.txtNumEmpleado.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNumEmpleado.MaxLength = 15
        Me.txtNumEmpleado.Name = "txtNumEmpleado"
        Me.txtNumEmpleado.Size = New System.Drawing.Size(148, 22)
        Me.txtNumEmpleado.TabIndex = 1
        Me.txtNumEmpleado.Tag = "Atributo requerido para expresar el número de empleado de 1 a 15."
        Me.ToolTip1.SetToolTip(Me.txtNumEmpleado, "Atributo requerido para expresar el número de empleado de 1 a 15.")
        '
        'txtSalarioBase
        '
        Me.txtSalarioBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSalarioBase.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtSalarioBase.Border.Class = "TextBoxBorder"
        Me.txtSalarioBase.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSalarioBase.ForeColor = System.Drawing.Color.Black
        Me.txtSalarioBase.Location = New System.Drawing.Point(614, 60)
        Me.txtSalarioBase.MaxLength = 18
        Me.txtSalarioBase.Name = "txtSalarioBase"
        Me.txtSalarioBase.Size = New System.Drawing.Size(99, 20)
        Me.txtSalarioBase.TabIndex = 28
        Me.txtSalarioBase.Tag = "Retribución otorgada al trabajador, que se integra por los pagos."
        Me.ToolTip1.SetToolTip(Me.txtSalarioBase, "Retribución otorgada al trabajador, que se integra por los pagos.")
        '
        'txtSalarioDiario
        '
        Me.txtSalarioDiario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSalarioDiario.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtSalarioDiario.Border.Class = "TextBoxBorder"
        Me.txtSalarioDiario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSalarioDiario.ForeColor = System.Drawing.Color.Black
        Me.txtSalarioDiario.Location = New System.Drawing.Point(614, 85)
        Me.txtSalarioDiario.MaxLength = 18
        Me.txtSalarioDiario.Name = "txtSalarioDiario"
        Me.txtSalarioDiario.Size = New System.Drawing.Size(99, 20)
        Me.txtSalarioDiario.TabIndex = 30
        Me.txtSalarioDiario.Tag = "Salario diario integrado."
        Me.ToolTip1.SetToolTip(Me.txtSalarioDiario, "Salario diario integrado.")
        '
        'cbxTipoJornada
        '
        Me.cbxTipoJornada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxTipoJornada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxTipoJornada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxTipoJornada.DisplayMember = "Text"
        Me.cbxTipoJornada.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipoJornada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoJornada.DropDownWidth = 150
        Me.cbxTipoJornada.FormattingEnabled = True
        Me.cbxTipoJornada.ItemHeight = 14
        Me.cbxTipoJornada.Location = New System.Drawing.Point(614, 133)
        Me.cbxTipoJornada.Name = "cbxTipoJornada"
        Me.cbxTipoJornada.Size = New System.Drawing.Size(99, 20)
        Me.cbxTipoJornada.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxTipoJornada.TabIndex = 32
        Me.cbxTipoJornada.Tag = "Tipo de jornada que cubre el trabajador: Diurna, nocturna, mixta, por hora, reduci" & _
            "da, continuada, partida, por turnos, etc."
        Me.ToolTip1.SetToolTip(Me.cbxTipoJornada, "Tipo de jornada que cubre el trabajador: Diurna, nocturna, mixta, por hora, reduci" & _
                "da, continuada, partida, por turnos, etc.")
        '
        'cbxTipoContrato
        '
        Me.cbxTipoContrato.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxTipoContrato.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxTipoContrato.DisplayMember = "Text"
        Me.cbxTipoContrato.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipoContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoContrato.FormattingEnabled = True
        Me.cbxTipoContrato.ItemHeight = 14
        Me.cbxTipoContrato.Location = New System.Drawing.Point(102, 158)
        Me.cbxTipoContrato.Name = "cbxTipoContrato"
        Me.cbxTipoContrato.Size = New System.Drawing.Size(388, 20)
        Me.cbxTipoContrato.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxTipoContrato.TabIndex = 24
        Me.cbxTipoContrato.Tag = "Tipo de contrato que tiene el trabajador: Base, Eventual, Confianza, Sindicalizad" & _
            "o, a prueba, etc."
        Me.ToolTip1.SetToolTip(Me.cbxTipoContrato, "Tipo de contrato que tiene el trabajador: Base, Eventual, Confianza, Sindicalizad" & _
                "o, a prueba, etc.")
        '
        'cbxPeriodicidadPago
        '
        Me.cbxPeriodicidadPago.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxPeriodicidadPago.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxPeriodicidadPago.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxPeriodicidadPago.DisplayMember = "Text"
        Me.cbxPeriodicidadPago.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxPeriodicidadPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPeriodicidadPago.FormattingEnabled = True
        Me.cbxPeriodicidadPago.ItemHeight = 14
        Me.cbxPeriodicidadPago.Location = New System.Drawing.Point(449, 71)
        Me.cbxPeriodicidadPago.Name = "cbxPeriodicidadPago"
        Me.cbxPeriodicidadPago.Size = New System.Drawing.Size(165, 20)
        Me.cbxPeriodicidadPago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxPeriodicidadPago.TabIndex = 11
        Me.cbxPeriodicidadPago.Tag = "Forma en que se establece el pago del salario: diario, semanal, quincenal, catorc" & _
            "enal mensual, bimestral, unidad de obra, comisión, precio alzado, etc."
        Me.ToolTip1.SetToolTip(Me.cbxPeriodicidadPago, "Forma en que se establece el pago del salario: diario, semanal, quincenal, catorcen" & _
                "al mensual, bimestral, unidad de obra, comisión, precio alzado, etc.")
        '
        'txtFechaRelacionLaboral
        '
        Me.txtFechaRelacionLaboral.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtFechaRelacionLaboral.Border.Class = "TextBoxBorder"
        Me.txtFechaRelacionLaboral.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFechaRelacionLaboral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFechaRelacionLaboral.ForeColor = System.Drawing.Color.Black
        Me.txtFechaRelacionLaboral.Location = New System.Drawing.Point(460, 87)
        Me.txtFechaRelacionLaboral.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFechaRelacionLaboral.MaxLength = 20
        Me.txtFechaRelacionLaboral.Name = "txtFechaRelacionLaboral"
        Me.txtFechaRelacionLaboral.Size = New System.Drawing.Size(30, 20)
        Me.txtFechaRelacionLaboral.TabIndex = 33
        Me.txtFechaRelacionLaboral.Tag = "Atributo opcional para la expresión del número de seguridad social aplicable al t" & _
            "rabajador."
        Me.ToolTip1.SetToolTip(Me.txtFechaRelacionLaboral, "Atributo opcional para la expresión del número de seguridad social aplicable al t" & _
                "rabajador.")
        Me.txtFechaRelacionLaboral.Visible = False
        '
        'cbxDepartamento
        '
        Me.cbxDepartamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxDepartamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxDepartamento.DisplayMember = "Text"
        Me.cbxDepartamento.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxDepartamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDepartamento.DropDownWidth = 250
        Me.cbxDepartamento.FormattingEnabled = True
        Me.cbxDepartamento.ItemHeight = 14
        Me.cbxDepartamento.Location = New System.Drawing.Point(340, 35)
        Me.cbxDepartamento.Name = "cbxDepartamento"
        Me.cbxDepartamento.Size = New System.Drawing.Size(150, 20)
        Me.cbxDepartamento.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxDepartamento.TabIndex = 13
        Me.cbxDepartamento.Tag = "Atributo opcional para la expresión del departamento o área a la que pertenece el" & _
            " trabajador."
        Me.ToolTip1.SetToolTip(Me.cbxDepartamento, "Atributo opcional para la expresión del departamento o área a la que pertenece el" & _
                " trabajador.")
        '
        'cbxPuesto
        '
        Me.cbxPuesto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxPuesto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxPuesto.DisplayMember = "Text"
        Me.cbxPuesto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxPuesto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPuesto.DropDownWidth = 250
        Me.cbxPuesto.FormattingEnabled = True
        Me.cbxPuesto.ItemHeight = 14
        Me.cbxPuesto.Location = New System.Drawing.Point(340, 60)
        Me.cbxPuesto.Name = "cbxPuesto"
        Me.cbxPuesto.Size = New System.Drawing.Size(150, 20)
        Me.cbxPuesto.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxPuesto.TabIndex = 15
        Me.cbxPuesto.Tag = "Puesto asignado al empleado o actividad que realiza."
        Me.ToolTip1.SetToolTip(Me.cbxPuesto, "Puesto asignado al empleado o actividad que realiza.")
        '
        'dtpFechaFin
        '
        '
        '
        '
        Me.dtpFechaFin.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFechaFin.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpFechaFin.ButtonDropDown.Shortcut = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), DevComponents.DotNetBar.eShortcut)
        Me.dtpFechaFin.ButtonDropDown.Visible = True
        Me.dtpFechaFin.CustomFormat = "yyyy-MM-dd"
        Me.dtpFechaFin.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtpFechaFin.IsPopupCalendarOpen = False
        Me.dtpFechaFin.Location = New System.Drawing.Point(126, 97)
        '
        '
        '
        Me.dtpFechaFin.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaFin.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaFin.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFechaFin.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpFechaFin.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpFechaFin.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaFin.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpFechaFin.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpFechaFin.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFechaFin.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFechaFin.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaFin.MonthCalendar.DisplayMonth = New Date(2014, 2, 1, 0, 0, 0, 0)
        Me.dtpFechaFin.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFechaFin.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaFin.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFechaFin.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaFin.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFechaFin.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaFin.MonthCalendar.TodayButtonVisible = True
        Me.dtpFechaFin.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(188, 20)
        Me.dtpFechaFin.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpFechaFin.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.dtpFechaFin, "Atributo requerido para la expresión de la fecha final del pago. Se expresa en la" & _
                " forma aaaa-mm-dd, de acuerdo con la especificación ISO 8601.")
        '
        'dtpFechaInicio
        '
        '
        '
        '
        Me.dtpFechaInicio.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFechaInicio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpFechaInicio.ButtonDropDown.Shortcut = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), DevComponents.DotNetBar.eShortcut)
        Me.dtpFechaInicio.ButtonDropDown.Visible = True
        Me.dtpFechaInicio.CustomFormat = "yyyy-MM-dd"
        Me.dtpFechaInicio.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtpFechaInicio.IsPopupCalendarOpen = False
        Me.dtpFechaInicio.Location = New System.Drawing.Point(126, 71)
        '
        '
        '
        Me.dtpFechaInicio.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaInicio.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaInicio.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFechaInicio.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpFechaInicio.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
