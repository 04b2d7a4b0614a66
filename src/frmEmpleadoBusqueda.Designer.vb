<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpleadoBusqueda
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpleadoBusqueda))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.txtSalarioDiario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.txtRiesgo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtSalarioBase = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtPeriodicidad = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtJornada = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtPuesto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDepartamento = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNSS = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRegimen = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.labelX2 = New DevComponents.DotNetBar.LabelX()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.dgvBusqueda = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.CLIENTEID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BORR = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BindingNavigatorEx1 = New DevComponents.DotNetBar.Controls.BindingNavigatorEx(Me.components)
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.txtBuscarNombre = New DevComponents.DotNetBar.TextBoxItem()
        Me.tsbtnBuscar = New DevComponents.DotNetBar.ButtonItem()
        Me.MetroStatusBar1 = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem9 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.F5 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem6 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem7 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem8 = New DevComponents.DotNetBar.LabelItem()
        Me.Resultados = New DevComponents.DotNetBar.LabelItem()
        Me.lblCount = New DevComponents.DotNetBar.LabelItem()
        Me.PanelEx1.SuspendLayout()
        CType(Me.dgvBusqueda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigatorEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.PanelEx1.Controls.Add(Me.txtSalarioDiario)
        Me.PanelEx1.Controls.Add(Me.LabelX11)
        Me.PanelEx1.Controls.Add(Me.LabelX10)
        Me.PanelEx1.Controls.Add(Me.txtRiesgo)
        Me.PanelEx1.Controls.Add(Me.LabelX8)
        Me.PanelEx1.Controls.Add(Me.txtSalarioBase)
        Me.PanelEx1.Controls.Add(Me.LabelX7)
        Me.PanelEx1.Controls.Add(Me.txtPeriodicidad)
        Me.PanelEx1.Controls.Add(Me.LabelX6)
        Me.PanelEx1.Controls.Add(Me.txtJornada)
        Me.PanelEx1.Controls.Add(Me.txtPuesto)
        Me.PanelEx1.Controls.Add(Me.txtDepartamento)
        Me.PanelEx1.Controls.Add(Me.txtNSS)
        Me.PanelEx1.Controls.Add(Me.txtRegimen)
        Me.PanelEx1.Controls.Add(Me.txtRFC)
        Me.PanelEx1.Controls.Add(Me.txtNombre)
        Me.PanelEx1.Controls.Add(Me.LabelX4)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.LabelX3)
        Me.PanelEx1.Controls.Add(Me.LabelX5)
        Me.PanelEx1.Controls.Add(Me.labelX2)
        Me.PanelEx1.Controls.Add(Me.lblNombre)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx1.Location = New System.Drawing.Point(0, 396)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(584, 147)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 6
        '
        'txtSalarioDiario
        '
        Me.txtSalarioDiario.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtSalarioDiario.Border.Class = "TextBoxBorder"
        Me.txtSalarioDiario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSalarioDiario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSalarioDiario.Location = New System.Drawing.Point(401, 109)
        Me.txtSalarioDiario.Name = "txtSalarioDiario"
        Me.txtSalarioDiario.ReadOnly = True
        Me.txtSalarioDiario.Size = New System.Drawing.Size(112, 20)
        Me.txtSalarioDiario.TabIndex = 27
        Me.txtSalarioDiario.TabStop = False
        '
        'LabelX11
        '
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(401, 89)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(80, 20)
        Me.LabelX11.TabIndex = 26
        Me.LabelX11.Text = "Salario Diario:"
        '
        'LabelX10
        '
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(401, 43)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(80, 20)
        Me.LabelX10.TabIndex = 25
        Me.LabelX10.Text = "Riesgo:"
        '
        'txtRiesgo
        '
        Me.txtRiesgo.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtRiesgo.Border.Class = "TextBoxBorder"
        Me.txtRiesgo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRiesgo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRiesgo.Location = New System.Drawing.Point(401, 63)
        Me.txtRiesgo.Name = "txtRiesgo"
        Me.txtRiesgo.ReadOnly = True
        Me.txtRiesgo.Size = New System.Drawing.Size(112, 20)
        Me.txtRiesgo.TabIndex = 24
        Me.txtRiesgo.TabStop = False
        '
        'LabelX8
        '
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(266, 89)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(80, 20)
        Me.LabelX8.TabIndex = 23
        Me.LabelX8.Text = "SalarioBase:"
        '
        'txtSalarioBase
        '
        Me.txtSalarioBase.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtSalarioBase.Border.Class = "TextBoxBorder"
        Me.txtSalarioBase.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSalarioBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSalarioBase.Location = New System.Drawing.Point(266, 109)
        Me.txtSalarioBase.Name = "txtSalarioBase"
        Me.txtSalarioBase.ReadOnly = True
        Me.txtSalarioBase.Size = New System.Drawing.Size(112, 20)
        Me.txtSalarioBase.TabIndex = 22
        Me.txtSalarioBase.TabStop = False
        '
        'LabelX7
        '
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(134, 89)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(77, 20)
        Me.LabelX7.TabIndex = 21
        Me.LabelX7.Text = "Periodicionad:"
        '
        'txtPeriodicidad
        '
        Me.txtPeriodicidad.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtPeriodicidad.Border.Class = "TextBoxBorder"
        Me.txtPeriodicidad.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPeriodicidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPeriodicidad.Location = New System.Drawing.Point(131, 109)
        Me.txtPeriodicidad.Name = "txtPeriodicidad"
        Me.txtPeriodicidad.ReadOnly = True
        Me.txtPeriodicidad.Size = New System.Drawing.Size(112, 20)
        Me.txtPeriodicidad.TabIndex = 20
        Me.txtPeriodicidad.TabStop = False
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(9, 89)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(52, 20)
        Me.LabelX6.TabIndex = 19
        Me.LabelX6.Text = "Jornada:"
        '
        'txtJornada
        '
        Me.txtJornada.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtJornada.Border.Class = "TextBoxBorder"
        Me.txtJornada.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtJornada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtJornada.Location = New System.Drawing.Point(9, 109)
        Me.txtJornada.Name = "txtJornada"
        Me.txtJornada.ReadOnly = True
        Me.txtJornada.Size = New System.Drawing.Size(112, 20)
        Me.txtJornada.TabIndex = 18
        Me.txtJornada.TabStop = False
        '
        'txtPuesto
        '
        Me.txtPuesto.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtPuesto.Border.Class = "TextBoxBorder"
        Me.txtPuesto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPuesto.Location = New System.Drawing.Point(266, 63)
        Me.txtPuesto.Name = "txtPuesto"
        Me.txtPuesto.ReadOnly = True
        Me.txtPuesto.Size = New System.Drawing.Size(112, 20)
        Me.txtPuesto.TabIndex = 16
        Me.txtPuesto.TabStop = False
        '
        'txtDepartamento
        '
        Me.txtDepartamento.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtDepartamento.Border.Class = "TextBoxBorder"
        Me.txtDepartamento.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDepartamento.Location = New System.Drawing.Point(131, 63)
        Me.txtDepartamento.Name = "txtDepartamento"
        Me.txtDepartamento.ReadOnly = True
        Me.txtDepartamento.Size = New System.Drawing.Size(112, 20)
        Me.txtDepartamento.TabIndex = 14
        Me.txtDepartamento.TabStop = False
        '
        'txtNSS
        '
        Me.txtNSS.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtNSS.Border.Class = "TextBoxBorder"
        Me.txtNSS.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNSS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNSS.Location = New System.Drawing.Point(9, 63)
        Me.txtNSS.Name = "txtNSS"
        Me.txtNSS.ReadOnly = True
        Me.txtNSS.Size = New System.Drawing.Size(112, 20)
        Me.txtNSS.TabIndex = 12
        Me.txtNSS.TabStop = False
        '
        'txtRegimen
        '
        Me.txtRegimen.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtRegimen.Border.Class = "TextBoxBorder"
        Me.txtRegimen.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRegimen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRegimen.Location = New System.Drawing.Point(401, 22)
        Me.txtRegimen.Margin = New System.Windows.Forms.Padding(0)
        Me.txtRegimen.Name = "txtRegimen"
        Me.txtRegimen.ReadOnly = True
        Me.txtRegimen.Size = New System.Drawing.Size(112, 20)
        Me.txtRegimen.TabIndex = 10
        Me.txtRegimen.TabStop = False
        '
        'txtRFC
        '
        Me.txtRFC.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRFC.Location = New System.Drawing.Point(266, 22)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.ReadOnly = True
        Me.txtRFC.Size = New System.Drawing.Size(112, 20)
        Me.txtRFC.TabIndex = 8
        Me.txtRFC.TabStop = False
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtNombre.Border.Class = "TextBoxBorder"
        Me.txtNombre.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNombre.Location = New System.Drawing.Point(9, 22)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(251, 20)
        Me.txtNombre.TabIndex = 6
        Me.txtNombre.TabStop = False
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(113, 44)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(98, 20)
        Me.LabelX4.TabIndex = 13
        Me.LabelX4.Text = "Departamento:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(9, 44)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(27, 20)
        Me.LabelX1.TabIndex = 11
        Me.LabelX1.Text = "NSS:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(404, 3)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(49, 20)
        Me.LabelX3.TabIndex = 9
        Me.LabelX3.Text = "Regimen"
        '
        'LabelX5
        '
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(266, 44)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(41, 20)
        Me.LabelX5.TabIndex = 17
        Me.LabelX5.Text = "Puesto:"
        '
        'labelX2
        '
        '
        '
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX2.Location = New System.Drawing.Point(266, 3)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(27, 20)
        Me.labelX2.TabIndex = 7
        Me.labelX2.Text = "RFC:"
        Me.labelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblNombre
        '
        '
        '
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.Location = New System.Drawing.Point(9, 3)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(49, 20)
        Me.lblNombre.TabIndex = 5
        Me.lblNombre.Text = "Nombre:"
        '
        'dgvBusqueda
        '
        Me.dgvBusqueda.AllowUserToAddRows = False
        Me.dgvBusqueda.AllowUserToDeleteRows = False
        Me.dgvBusqueda.AllowUserToOrderColumns = True
        Me.dgvBusqueda.AllowUserToResizeRows = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBusqueda.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvBusqueda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBusqueda.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CLIENTEID, Me.BORR})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvBusqueda.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvBusqueda.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvBusqueda.EnableHeadersVisualStyles = False
        Me.dgvBusqueda.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvBusqueda.Location = New System.Drawing.Point(0, 25)
        Me.dgvBusqueda.MultiSelect = False
        Me.dgvBusqueda.Name = "dgvBusqueda"
        Me.dgvBusqueda.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBusqueda.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvBusqueda.RowHeadersVisible = False
        Me.dgvBusqueda.RowHeadersWidth = 21
        Me.dgvBusqueda.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBusqueda.Size = New System.Drawing.Size(584, 368)
        Me.dgvBusqueda.TabIndex = 3
        '
        'CLIENTEID
        '
        Me.CLIENTEID.DataPropertyName = "CLIENTEID"
        Me.CLIENTEID.HeaderText = "CLIENTEID"
        Me.CLIENTEID.Name = "CLIENTEID"
        Me.CLIENTEID.ReadOnly = True
        Me.CLIENTEID.Visible = False
        '
        'BORR
        '
        Me.BORR.DataPropertyName = "BORR"
        Me.BORR.HeaderText = "BORRADO"
        Me.BORR.Name = "BORR"
        Me.BORR.ReadOnly = True
        Me.BORR.Visible = False
        '
        'BindingNavigatorEx1
        '
        Me.BindingNavigatorEx1.AntiAlias = True
        Me.BindingNavigatorEx1.CountLabel = Nothing
        Me.BindingNavigatorEx1.CountLabelFormat = "of {0}"
        Me.BindingNavigatorEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigatorEx1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BindingNavigatorEx1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1, Me.txtBuscarNombre, Me.tsbtnBuscar})
        Me.BindingNavigatorEx1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigatorEx1.Name = "BindingNavigatorEx1"
        Me.BindingNavigatorEx1.Size = New System.Drawing.Size(584, 25)
        Me.BindingNavigatorEx1.Stretch = True
        Me.BindingNavigatorEx1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.BindingNavigatorEx1.TabIndex = 4
        Me.BindingNavigatorEx1.TabStop = False
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "Nombre:"
        '
        'txtBuscarNombre
        '
        Me.txtBuscarNombre.MaxLength = 150
        Me.txtBuscarNombre.Name = "txtBuscarNombre"
        Me.txtBuscarNombre.TextBoxWidth = 350
        Me.txtBuscarNombre.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'tsbtnBuscar
        '
        Me.tsbtnBuscar.Image = Global.My.Resources.Resources.Buscar
        Me.tsbtnBuscar.Name = "tsbtnBuscar"
        Me.tsbtnBuscar.Text = "Buscar"
        '
        'MetroStatusBar1
        '
        Me.MetroStatusBar1.BackColor = System.Drawing.Color.White
        Me.MetroStatusBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroStatusBar1.ContainerControlProcessDialogKey = True
        Me.MetroStatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MetroStatusBar1.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroStatusBar1.ForeColor = System.Drawing.Color.Black
        Me.MetroStatusBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem2, Me.LabelItem9, Me.LabelItem3, Me.LabelItem4, Me.F5, Me.LabelItem5, Me.LabelItem6, Me.LabelItem7, Me.LabelItem8, Me.Resultados, Me.lblCount})
        Me.MetroStatusBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MetroStatusBar1.Location = New System.Drawing.Point(0, 543)
        Me.MetroStatusBar1.Name = "MetroStatusBar1"
        Me.MetroStatusBar1.Size = New System.Drawing.Size(584, 22)
        Me.MetroStatusBar1.TabIndex = 5
        '
        'LabelItem2
        '
        Me.LabelItem2.BackColor = System.Drawing.Color.White
        Me.LabelItem2.ForeColor = System.Drawing.Color.Black
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Text = "F3"
        Me.LabelItem2.Visible = False
        '
        'LabelItem9
        '
        Me.LabelItem9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem9.ForeColor = System.Drawing.Color.White
        Me.LabelItem9.Name = "LabelItem9"
        Me.LabelItem9.Text = "Nuevo"
        Me.LabelItem9.Visible = False
        '
        'LabelItem3
        '
        Me.LabelItem3.BackColor = System.Drawing.Color.White
        Me.LabelItem3.ForeColor = System.Drawing.Color.Black
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "F4"
        '
        'LabelItem4
        '
        Me.LabelItem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem4.ForeColor = System.Drawing.Color.White
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Text = "Seleccionar"
        '
        'F5
        '
        Me.F5.BackColor = System.Drawing.Color.White
        Me.F5.ForeColor = System.Drawing.Color.Black
        Me.F5.Name = "F5"
        Me.F5.Text = "F5"
        '
        'LabelItem5
        '
        Me.LabelItem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem5.ForeColor = System.Drawing.Color.White
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.Text = "Buscar"
        '
        'LabelItem6
        '
        Me.LabelItem6.BackColor = System.Drawing.Color.White
        Me.LabelItem6.ForeColor = System.Drawing.Color.Black
        Me.LabelItem6.Name = "LabelItem6"
        Me.LabelItem6.Text = "Escape"
        '
        'LabelItem7
        '
        Me.LabelItem7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem7.ForeColor = System.Drawing.Color.White
        Me.LabelItem7.Name = "LabelItem7"
        Me.LabelItem7.Text = "Salir"
        '
        'LabelItem8
        '
        Me.LabelItem8.Name = "LabelItem8"
        Me.LabelItem8.Text = "|"
        '
        'Resultados
        '
        Me.Resultados.BackColor = System.Drawing.Color.White
        Me.Resultados.ForeColor = System.Drawing.Color.Black
        Me.Resultados.Name = "Resultados"
        Me.Resultados.Text = "Resultados:"
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.White
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Text = "0"
        '
        'dlgBusquedaEmpleado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 565)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.dgvBusqueda)
        Me.Controls.Add(Me.BindingNavigatorEx1)
        Me.Controls.Add(Me.MetroStatusBar1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "dlgBusquedaEmpleado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Búsqueda de empleado"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.dgvBusqueda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigatorEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Private WithEvents labelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents lblNombre As DevComponents.DotNetBar.LabelX
    Private WithEvents txtNombre As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents dgvBusqueda As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents BindingNavigatorEx1 As DevComponents.DotNetBar.Controls.BindingNavigatorEx
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtBuscarNombre As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents tsbtnBuscar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents MetroStatusBar1 As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem9 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents F5 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem6 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem7 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem8 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Resultados As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblCount As DevComponents.DotNetBar.LabelItem
    Private WithEvents txtPuesto As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtDepartamento As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtNSS As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRegimen As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtJornada As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRiesgo As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtSalarioBase As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtPeriodicidad As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtSalarioDiario As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CLIENTEID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BORR As System.Windows.Forms.DataGridViewCheckBoxColumn

End Class
