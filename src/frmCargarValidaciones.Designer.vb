<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCargarValidaciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCargarValidaciones))
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.chbProveedor = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.cbxProveedor = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.chbFecha = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.chbEmpresa = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.dtpDesde = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.dtpHasta = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxX1 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBoxX2 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cbxMes = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.txtAño = New DevComponents.Editors.DoubleInput
        Me.CheckBoxX3 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.chbAñoMes = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chbInvalidas = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.chbCorrectas = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.chbTodas = New DevComponents.DotNetBar.Controls.CheckBoxX
        CType(Me.dtpDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(2, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(258, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Seleccione que filtros desea aplicar"
        '
        'chbProveedor
        '
        Me.chbProveedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbProveedor.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbProveedor.Location = New System.Drawing.Point(185, 15)
        Me.chbProveedor.Name = "chbProveedor"
        Me.chbProveedor.Size = New System.Drawing.Size(83, 20)
        Me.chbProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbProveedor.TabIndex = 1
        Me.chbProveedor.Text = "Especifico:"
        '
        'cbxProveedor
        '
        Me.cbxProveedor.DisplayMember = "Text"
        Me.cbxProveedor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxProveedor.Enabled = False
        Me.cbxProveedor.FormattingEnabled = True
        Me.cbxProveedor.ItemHeight = 14
        Me.cbxProveedor.Location = New System.Drawing.Point(10, 36)
        Me.cbxProveedor.Name = "cbxProveedor"
        Me.cbxProveedor.Size = New System.Drawing.Size(336, 20)
        Me.cbxProveedor.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cbxProveedor.TabIndex = 2
        '
        'chbFecha
        '
        Me.chbFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbFecha.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbFecha.Location = New System.Drawing.Point(222, 13)
        Me.chbFecha.Name = "chbFecha"
        Me.chbFecha.Size = New System.Drawing.Size(123, 20)
        Me.chbFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbFecha.TabIndex = 3
        Me.chbFecha.Text = "Rango especifico:"
        '
        'chbEmpresa
        '
        Me.chbEmpresa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbEmpresa.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbEmpresa.Location = New System.Drawing.Point(185, 15)
        Me.chbEmpresa.Name = "chbEmpresa"
        Me.chbEmpresa.Size = New System.Drawing.Size(83, 20)
        Me.chbEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbEmpresa.TabIndex = 1
        Me.chbEmpresa.Text = "Especifica:"
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.Enabled = False
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 14
        Me.cbxEmpresa.Location = New System.Drawing.Point(10, 36)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(336, 20)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cbxEmpresa.TabIndex = 2
        '
        'dtpDesde
        '
        '
        '
        '
        Me.dtpDesde.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpDesde.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDesde.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpDesde.ButtonDropDown.Visible = True
        Me.dtpDesde.Enabled = False
        Me.dtpDesde.IsPopupCalendarOpen = False
        Me.dtpDesde.Location = New System.Drawing.Point(222, 35)
        '
        '
        '
        Me.dtpDesde.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpDesde.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDesde.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpDesde.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpDesde.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpDesde.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpDesde.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpDesde.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpDesde.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpDesde.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpDesde.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDesde.MonthCalendar.DisplayMonth = New Date(2014, 10, 1, 0, 0, 0, 0)
        Me.dtpDesde.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpDesde.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDesde.MonthCalendar.TodayButtonVisible = True
        Me.dtpDesde.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(123, 20)
        Me.dtpDesde.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtpDesde.TabIndex = 4
        '
        'dtpHasta
        '
        '
        '
        '
        Me.dtpHasta.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHasta.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpHasta.ButtonDropDown.Visible = True
        Me.dtpHasta.Enabled = False
        Me.dtpHasta.IsPopupCalendarOpen = False
        Me.dtpHasta.Location = New System.Drawing.Point(222, 59)
        '
        '
        '
        Me.dtpHasta.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpHasta.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHasta.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpHasta.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpHasta.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpHasta.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpHasta.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpHasta.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpHasta.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpHasta.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpHasta.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHasta.MonthCalendar.DisplayMonth = New Date(2014, 10, 1, 0, 0, 0, 0)
        Me.dtpHasta.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpHasta.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHasta.MonthCalendar.TodayButtonVisible = True
        Me.dtpHasta.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(123, 20)
        Me.dtpHasta.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtpHasta.TabIndex = 4
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(167, 351)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(92, 37)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnAceptar.TabIndex = 5
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCancelar.Location = New System.Drawing.Point(265, 351)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(92, 37)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnCancelar.TabIndex = 6
        Me.btnCancelar.Text = "Cancelar"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxX1)
        Me.GroupBox1.Controls.Add(Me.chbEmpresa)
        Me.GroupBox1.Controls.Add(Me.cbxEmpresa)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(354, 70)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Empresa"
        '
        'CheckBoxX1
        '
        Me.CheckBoxX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxX1.Checked = True
        Me.CheckBoxX1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxX1.CheckValue = "Y"
        Me.CheckBoxX1.Location = New System.Drawing.Point(10, 15)
        Me.CheckBoxX1.Name = "CheckBoxX1"
        Me.CheckBoxX1.Size = New System.Drawing.Size(69, 20)
        Me.CheckBoxX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.CheckBoxX1.TabIndex = 1
        Me.CheckBoxX1.Text = "Todas"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxX2)
        Me.GroupBox2.Controls.Add(Me.chbProveedor)
        Me.GroupBox2.Controls.Add(Me.cbxProveedor)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 103)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(354, 71)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proveedor"
        '
        'CheckBoxX2
        '
        Me.CheckBoxX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxX2.Checked = True
        Me.CheckBoxX2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxX2.CheckValue = "Y"
        Me.CheckBoxX2.Location = New System.Drawing.Point(10, 15)
        Me.CheckBoxX2.Name = "CheckBoxX2"
        Me.CheckBoxX2.Size = New System.Drawing.Size(169, 20)
        Me.CheckBoxX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.CheckBoxX2.TabIndex = 1
        Me.CheckBoxX2.Text = "Todos (Incluso no registrados)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbxMes)
        Me.GroupBox3.Controls.Add(Me.txtAño)
        Me.GroupBox3.Controls.Add(Me.dtpHasta)
        Me.GroupBox3.Controls.Add(Me.dtpDesde)
        Me.GroupBox3.Controls.Add(Me.CheckBoxX3)
        Me.GroupBox3.Controls.Add(Me.chbAñoMes)
        Me.GroupBox3.Controls.Add(Me.chbFecha)
        Me.GroupBox3.Controls.Add(Me.LabelX3)
        Me.GroupBox3.Controls.Add(Me.LabelX2)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 180)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(354, 90)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fecha"
        '
        'cbxMes
        '
        Me.cbxMes.DisplayMember = "Text"
        Me.cbxMes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMes.FormattingEnabled = True
        Me.cbxMes.ItemHeight = 14
        Me.cbxMes.Location = New System.Drawing.Point(106, 59)
        Me.cbxMes.Name = "cbxMes"
        Me.cbxMes.Size = New System.Drawing.Size(85, 20)
        Me.cbxMes.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cbxMes.TabIndex = 6
        '
        'txtAño
        '
        '
        '
        '
        Me.txtAño.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtAño.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAño.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtAño.DisplayFormat = "F0"
        Me.txtAño.Increment = 1
        Me.txtAño.IsInputReadOnly = True
        Me.txtAño.Location = New System.Drawing.Point(106, 35)
        Me.txtAño.MaxValue = 2050
        Me.txtAño.MinValue = 2012
        Me.txtAño.Name = "txtAño"
        Me.txtAño.ShowUpDown = True
        Me.txtAño.Size = New System.Drawing.Size(52, 20)
        Me.txtAño.TabIndex = 5
        Me.txtAño.Value = 2014
        '
        'CheckBoxX3
        '
        Me.CheckBoxX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX3.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxX3.Checked = True
        Me.CheckBoxX3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxX3.CheckValue = "Y"
        Me.CheckBoxX3.Location = New System.Drawing.Point(6, 13)
        Me.CheckBoxX3.Name = "CheckBoxX3"
        Me.CheckBoxX3.Size = New System.Drawing.Size(73, 20)
        Me.CheckBoxX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.CheckBoxX3.TabIndex = 3
        Me.CheckBoxX3.Text = "Sin fecha"
        '
        'chbAñoMes
        '
        Me.chbAñoMes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbAñoMes.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbAñoMes.Location = New System.Drawing.Point(106, 13)
        Me.chbAñoMes.Name = "chbAñoMes"
        Me.chbAñoMes.Size = New System.Drawing.Size(96, 20)
        Me.chbAñoMes.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbAñoMes.TabIndex = 3
        Me.chbAñoMes.Text = "Año y mes:"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(81, 56)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(33, 23)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "Mes:"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(81, 32)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(35, 23)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = "Año:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chbInvalidas)
        Me.GroupBox4.Controls.Add(Me.chbCorrectas)
        Me.GroupBox4.Controls.Add(Me.chbTodas)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 276)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(354, 49)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo validaciones"
        '
        'chbInvalidas
        '
        Me.chbInvalidas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbInvalidas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbInvalidas.Location = New System.Drawing.Point(233, 19)
        Me.chbInvalidas.Name = "chbInvalidas"
        Me.chbInvalidas.Size = New System.Drawing.Size(98, 20)
        Me.chbInvalidas.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbInvalidas.TabIndex = 7
        Me.chbInvalidas.Text = "Invalidas"
        '
        'chbCorrectas
        '
        Me.chbCorrectas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbCorrectas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbCorrectas.Location = New System.Drawing.Point(117, 19)
        Me.chbCorrectas.Name = "chbCorrectas"
        Me.chbCorrectas.Size = New System.Drawing.Size(102, 20)
        Me.chbCorrectas.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbCorrectas.TabIndex = 6
        Me.chbCorrectas.Text = "Correctas"
        '
        'chbTodas
        '
        Me.chbTodas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbTodas.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chbTodas.Checked = True
        Me.chbTodas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbTodas.CheckValue = "Y"
        Me.chbTodas.Location = New System.Drawing.Point(10, 19)
        Me.chbTodas.Name = "chbTodas"
        Me.chbTodas.Size = New System.Drawing.Size(88, 20)
        Me.chbTodas.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chbTodas.TabIndex = 5
        Me.chbTodas.Text = "Todas"
        '
        'frmCargarValidaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 400)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(376, 227)
        Me.Name = "frmCargarValidaciones"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cargar validaciones personalizadas"
        Me.TopMost = True
        CType(Me.dtpDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpHasta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.txtAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chbProveedor As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cbxProveedor As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chbFecha As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbEmpresa As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents dtpDesde As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtpHasta As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxX1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxX2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxMes As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtAño As DevComponents.Editors.DoubleInput
    Friend WithEvents chbAñoMes As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chbInvalidas As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbCorrectas As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chbTodas As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckBoxX3 As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
