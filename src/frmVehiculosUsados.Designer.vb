<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVehiculosUsados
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVehiculosUsados))
        Me.gbxconceptos = New System.Windows.Forms.GroupBox()
        Me.txtValor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMontoEnajenacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNumeroSerie = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNIV = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNumeroMotor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtModelo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtTipo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtMarca = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtClaveVehicular = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtMontoAdquisicion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.lbvalor = New DevComponents.DotNetBar.LabelX()
        Me.lb2 = New DevComponents.DotNetBar.LabelX()
        Me.gbxtotales = New System.Windows.Forms.GroupBox()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtAduana = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumero = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.btAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.btsalir = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.gbxconceptos.SuspendLayout()
        Me.gbxtotales.SuspendLayout()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxconceptos
        '
        Me.gbxconceptos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbxconceptos.Controls.Add(Me.txtValor)
        Me.gbxconceptos.Controls.Add(Me.txtMontoEnajenacion)
        Me.gbxconceptos.Controls.Add(Me.txtNumeroSerie)
        Me.gbxconceptos.Controls.Add(Me.txtNIV)
        Me.gbxconceptos.Controls.Add(Me.txtNumeroMotor)
        Me.gbxconceptos.Controls.Add(Me.txtModelo)
        Me.gbxconceptos.Controls.Add(Me.LabelX7)
        Me.gbxconceptos.Controls.Add(Me.LabelX8)
        Me.gbxconceptos.Controls.Add(Me.txtTipo)
        Me.gbxconceptos.Controls.Add(Me.LabelX6)
        Me.gbxconceptos.Controls.Add(Me.txtMarca)
        Me.gbxconceptos.Controls.Add(Me.LabelX5)
        Me.gbxconceptos.Controls.Add(Me.txtClaveVehicular)
        Me.gbxconceptos.Controls.Add(Me.LabelX4)
        Me.gbxconceptos.Controls.Add(Me.txtMontoAdquisicion)
        Me.gbxconceptos.Controls.Add(Me.LabelX3)
        Me.gbxconceptos.Controls.Add(Me.LabelX9)
        Me.gbxconceptos.Controls.Add(Me.LabelX2)
        Me.gbxconceptos.Controls.Add(Me.lbvalor)
        Me.gbxconceptos.Controls.Add(Me.lb2)
        Me.gbxconceptos.Location = New System.Drawing.Point(10, 50)
        Me.gbxconceptos.Name = "gbxconceptos"
        Me.gbxconceptos.Size = New System.Drawing.Size(459, 154)
        Me.gbxconceptos.TabIndex = 1
        Me.gbxconceptos.TabStop = False
        Me.gbxconceptos.Text = "Información del vehículo"
        '
        'txtValor
        '
        Me.txtValor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtValor.Border.Class = "TextBoxBorder"
        Me.txtValor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValor.ForeColor = System.Drawing.Color.Black
        Me.txtValor.Location = New System.Drawing.Point(338, 123)
        Me.txtValor.MaxLength = 0
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtValor, New DevComponents.DotNetBar.SuperTooltipInfo("Valor ", "", resources.GetString("txtValor.SuperTooltip"), Global.My.Resources.Resources.total_plan_cost, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon, True, True, New System.Drawing.Size(300, 120)))
        Me.txtValor.TabIndex = 19
        Me.txtValor.Text = "0"
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMontoEnajenacion
        '
        Me.txtMontoEnajenacion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtMontoEnajenacion.Border.Class = "TextBoxBorder"
        Me.txtMontoEnajenacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMontoEnajenacion.ForeColor = System.Drawing.Color.Black
        Me.txtMontoEnajenacion.Location = New System.Drawing.Point(338, 19)
        Me.txtMontoEnajenacion.MaxLength = 0
        Me.txtMontoEnajenacion.Name = "txtMontoEnajenacion"
        Me.txtMontoEnajenacion.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtMontoEnajenacion, New DevComponents.DotNetBar.SuperTooltipInfo("Monto enajenación", "", "Atributo requerido para expresar el monto de enajenación del vehículo usado.", Global.My.Resources.Resources.NewInvoice, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtMontoEnajenacion.TabIndex = 3
        Me.txtMontoEnajenacion.Text = "0"
        Me.txtMontoEnajenacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNumeroSerie
        '
        Me.txtNumeroSerie.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNumeroSerie.Border.Class = "TextBoxBorder"
        Me.txtNumeroSerie.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroSerie.ForeColor = System.Drawing.Color.Black
        Me.txtNumeroSerie.Location = New System.Drawing.Point(338, 97)
        Me.txtNumeroSerie.MaxLength = 17
        Me.txtNumeroSerie.Name = "txtNumeroSerie"
        Me.txtNumeroSerie.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNumeroSerie, New DevComponents.DotNetBar.SuperTooltipInfo("Número de serie de carrocería", "Máximo 17 carácteres.", "Atributo opcional para expresar el número de serie de la carrocería del vehículo u" & _
                        "sado (en caso de contar con dicho número se deberá ingresar).", Global.My.Resources.Resources.Barcode32, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtNumeroSerie.TabIndex = 15
        '
        'txtNIV
        '
        Me.txtNIV.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNIV.Border.Class = "TextBoxBorder"
        Me.txtNIV.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNIV.ForeColor = System.Drawing.Color.Black
        Me.txtNIV.Location = New System.Drawing.Point(111, 123)
        Me.txtNIV.MaxLength = 17
        Me.txtNIV.Name = "txtNIV"
        Me.txtNIV.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNIV, New DevComponents.DotNetBar.SuperTooltipInfo("Número de identificación vehicular", "Máximo 17 carácteres.", "Atributo opcional para expresar el número de identificación vehicular del vehículo" & _
                        " usado (Cuando exista el NIV deberá incluirse este invariablemente).", Global.My.Resources.Resources.Certificado, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtNIV.TabIndex = 17
        '
        'txtNumeroMotor
        '
        Me.txtNumeroMotor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNumeroMotor.Border.Class = "TextBoxBorder"
        Me.txtNumeroMotor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroMotor.ForeColor = System.Drawing.Color.Black
        Me.txtNumeroMotor.Location = New System.Drawing.Point(111, 97)
        Me.txtNumeroMotor.MaxLength = 17
        Me.txtNumeroMotor.Name = "txtNumeroMotor"
        Me.txtNumeroMotor.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNumeroMotor, New DevComponents.DotNetBar.SuperTooltipInfo("Número del motor", "Máximo 17 carácteres.", "Atributo opcional para expresar el número de motor del vehículo usado (en caso de" & _
                        " contar con dicho número se deberá ingresar).", Global.My.Resources.Resources.wrench, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtNumeroMotor.TabIndex = 13
        '
        'txtModelo
        '
        Me.txtModelo.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtModelo.Border.Class = "TextBoxBorder"
        Me.txtModelo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtModelo.ForeColor = System.Drawing.Color.Black
        Me.txtModelo.Location = New System.Drawing.Point(111, 71)
        Me.txtModelo.MaxLength = 4
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtModelo, New DevComponents.DotNetBar.SuperTooltipInfo("Modelo del vehículo", "Expresado en 4 carácteres numéricos.", "Atributo requerido para expresar el año modelo del vehículo usado.", Global.My.Resources.Resources.cheque_lupa, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtModelo.TabIndex = 9
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(228, 97)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(109, 21)
        Me.LabelX7.TabIndex = 14
        Me.LabelX7.Text = "No. serie:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(10, 123)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(99, 21)
        Me.LabelX8.TabIndex = 16
        Me.LabelX8.Text = "NIV:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtTipo.Border.Class = "TextBoxBorder"
        Me.txtTipo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTipo.ForeColor = System.Drawing.Color.Black
        Me.txtTipo.Location = New System.Drawing.Point(338, 71)
        Me.txtTipo.MaxLength = 50
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtTipo, New DevComponents.DotNetBar.SuperTooltipInfo("Tipo de vehículo", "", "Atributo requerido para expresar el tipo del vehículo usado.", Global.My.Resources.Resources.tire, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtTipo.TabIndex = 11
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(10, 97)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(99, 21)
        Me.LabelX6.TabIndex = 12
        Me.LabelX6.Text = "No. motor:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtMarca
        '
        Me.txtMarca.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtMarca.Border.Class = "TextBoxBorder"
        Me.txtMarca.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMarca.ForeColor = System.Drawing.Color.Black
        Me.txtMarca.Location = New System.Drawing.Point(338, 45)
        Me.txtMarca.MaxLength = 50
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtMarca, New DevComponents.DotNetBar.SuperTooltipInfo("Marca del vehículo", "", "Atributo requerido para expresar la marca del vehículo usado.", Global.My.Resources.Resources.autos, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtMarca.TabIndex = 7
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.Color.Red
        Me.LabelX5.Location = New System.Drawing.Point(10, 71)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(99, 21)
        Me.LabelX5.TabIndex = 8
        Me.LabelX5.Text = "*Modelo:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtClaveVehicular
        '
        Me.txtClaveVehicular.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtClaveVehicular.Border.Class = "TextBoxBorder"
        Me.txtClaveVehicular.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtClaveVehicular.ForeColor = System.Drawing.Color.Black
        Me.txtClaveVehicular.Location = New System.Drawing.Point(111, 45)
        Me.txtClaveVehicular.MaxLength = 7
        Me.txtClaveVehicular.Name = "txtClaveVehicular"
        Me.txtClaveVehicular.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtClaveVehicular, New DevComponents.DotNetBar.SuperTooltipInfo("Clave vehicular", "", "Atributo requerido para expresar la clave vehicular del vehículo usado.", Global.My.Resources.Resources.stamp_pattern, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtClaveVehicular.TabIndex = 5
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Red
        Me.LabelX4.Location = New System.Drawing.Point(228, 71)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(109, 21)
        Me.LabelX4.TabIndex = 10
        Me.LabelX4.Text = "*Tipo:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtMontoAdquisicion
        '
        Me.txtMontoAdquisicion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtMontoAdquisicion.Border.Class = "TextBoxBorder"
        Me.txtMontoAdquisicion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMontoAdquisicion.ForeColor = System.Drawing.Color.Black
        Me.txtMontoAdquisicion.Location = New System.Drawing.Point(111, 19)
        Me.txtMontoAdquisicion.MaxLength = 0
        Me.txtMontoAdquisicion.Name = "txtMontoAdquisicion"
        Me.txtMontoAdquisicion.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtMontoAdquisicion, New DevComponents.DotNetBar.SuperTooltipInfo("Monto adquisición", "", "Atributo requerido para expresar el monto de adquisición del vehículo usado segú" & _
                        "n factura original, primera venta.", Global.My.Resources.Resources.coins_in_hand, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtMontoAdquisicion.TabIndex = 1
        Me.txtMontoAdquisicion.Text = "0"
        Me.txtMontoAdquisicion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Red
        Me.LabelX3.Location = New System.Drawing.Point(228, 45)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(109, 21)
        Me.LabelX3.TabIndex = 6
        Me.LabelX3.Text = "*Marca:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.ForeColor = System.Drawing.Color.Red
        Me.LabelX9.Location = New System.Drawing.Point(228, 123)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(109, 21)
        Me.LabelX9.TabIndex = 18
        Me.LabelX9.Text = "*Valor:"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Red
        Me.LabelX2.Location = New System.Drawing.Point(10, 45)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(99, 21)
        Me.LabelX2.TabIndex = 4
        Me.LabelX2.Text = "*Clave vehicular:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbvalor
        '
        Me.lbvalor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbvalor.ForeColor = System.Drawing.Color.Red
        Me.lbvalor.Location = New System.Drawing.Point(228, 19)
        Me.lbvalor.Name = "lbvalor"
        Me.lbvalor.Size = New System.Drawing.Size(109, 21)
        Me.lbvalor.TabIndex = 2
        Me.lbvalor.Text = "*Monto enajenación:"
        Me.lbvalor.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lb2
        '
        Me.lb2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lb2.ForeColor = System.Drawing.Color.Red
        Me.lb2.Location = New System.Drawing.Point(10, 19)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(99, 21)
        Me.lb2.TabIndex = 0
        Me.lb2.Text = "*Monto adquisición:"
        Me.lb2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'gbxtotales
        '
        Me.gbxtotales.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbxtotales.Controls.Add(Me.dtpFecha)
        Me.gbxtotales.Controls.Add(Me.txtAduana)
        Me.gbxtotales.Controls.Add(Me.LabelX17)
        Me.gbxtotales.Controls.Add(Me.txtNumero)
        Me.gbxtotales.Controls.Add(Me.LabelX16)
        Me.gbxtotales.Controls.Add(Me.LabelX11)
        Me.gbxtotales.Location = New System.Drawing.Point(10, 210)
        Me.gbxtotales.Name = "gbxtotales"
        Me.gbxtotales.Size = New System.Drawing.Size(459, 76)
        Me.gbxtotales.TabIndex = 2
        Me.gbxtotales.TabStop = False
        Me.gbxtotales.Text = "Información aduanera (opcional)"
        '
        'dtpFecha
        '
        '
        '
        '
        Me.dtpFecha.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpFecha.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpFecha.ButtonDropDown.Visible = True
        Me.dtpFecha.IsPopupCalendarOpen = False
        Me.dtpFecha.Location = New System.Drawing.Point(338, 19)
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
        Me.dtpFecha.MonthCalendar.DisplayMonth = New Date(2015, 1, 1, 0, 0, 0, 0)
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
        Me.dtpFecha.Size = New System.Drawing.Size(111, 20)
        Me.dtpFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.dtpFecha, New DevComponents.DotNetBar.SuperTooltipInfo("Fecha de expedición", "", "Atributo requerido para expresar la fecha de expedición del documento aduanero que" & _
                        " ampara la importación del bien.", Global.My.Resources.Resources.calendar, Nothing, DevComponents.DotNetBar.eTooltipColor.XP))
        Me.dtpFecha.TabIndex = 3
        '
        'txtAduana
        '
        Me.txtAduana.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtAduana.Border.Class = "TextBoxBorder"
        Me.txtAduana.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAduana.ForeColor = System.Drawing.Color.Black
        Me.txtAduana.Location = New System.Drawing.Point(111, 45)
        Me.txtAduana.MaxLength = 0
        Me.txtAduana.Name = "txtAduana"
        Me.txtAduana.Size = New System.Drawing.Size(338, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtAduana, New DevComponents.DotNetBar.SuperTooltipInfo("Aduana", "", "Atributo opcional para precisar la aduana por la que se efectuó la importación " & _
                        "del bien.", Global.My.Resources.Resources.books1, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtAduana.TabIndex = 5
        '
        'LabelX17
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.ForeColor = System.Drawing.Color.Black
        Me.LabelX17.Location = New System.Drawing.Point(13, 45)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(95, 20)
        Me.LabelX17.TabIndex = 4
        Me.LabelX17.Text = "Aduana:"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNumero
        '
        Me.txtNumero.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNumero.Border.Class = "TextBoxBorder"
        Me.txtNumero.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumero.ForeColor = System.Drawing.Color.Black
        Me.txtNumero.Location = New System.Drawing.Point(111, 19)
        Me.txtNumero.MaxLength = 0
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(113, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNumero, New DevComponents.DotNetBar.SuperTooltipInfo("Número", "", "Atributo requerido para expresar el número del documento aduanero que ampara la i" & _
                        "mportación del bien.", Global.My.Resources.Resources.text_signature, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.txtNumero.TabIndex = 1
        '
        'LabelX16
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.ForeColor = System.Drawing.Color.Black
        Me.LabelX16.Location = New System.Drawing.Point(242, 19)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(95, 20)
        Me.LabelX16.TabIndex = 2
        Me.LabelX16.Text = "Fecha:"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.ForeColor = System.Drawing.Color.Black
        Me.LabelX11.Location = New System.Drawing.Point(13, 19)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(95, 20)
        Me.LabelX11.TabIndex = 0
        Me.LabelX11.Text = "Numero:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btAceptar
        '
        Me.btAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btAceptar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btAceptar.Location = New System.Drawing.Point(315, 335)
        Me.btAceptar.Name = "btAceptar"
        Me.btAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btAceptar.TabIndex = 4
        Me.btAceptar.Text = "&Aceptar"
        '
        'btsalir
        '
        Me.btsalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btsalir.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btsalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btsalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btsalir.Image = Global.My.Resources.Resources.Cancelar
        Me.btsalir.Location = New System.Drawing.Point(396, 335)
        Me.btsalir.Name = "btsalir"
        Me.btsalir.Size = New System.Drawing.Size(75, 23)
        Me.btsalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btsalir.TabIndex = 5
        Me.btsalir.Text = "&Salir"
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Red
        Me.LabelX1.Location = New System.Drawing.Point(12, 335)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(222, 23)
        Me.LabelX1.TabIndex = 3
        Me.LabelX1.Text = "Nota: Los campos con (*) son obligatorios"
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Image = Global.My.Resources.Resources.small_car
        Me.lblTitulo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(294, 32)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Vehículos Usados"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'frmVehiculosUsados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(482, 371)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.btsalir)
        Me.Controls.Add(Me.btAceptar)
        Me.Controls.Add(Me.gbxtotales)
        Me.Controls.Add(Me.gbxconceptos)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmVehiculosUsados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Complemento de Vehículos Usados"
        Me.gbxconceptos.ResumeLayout(False)
        Me.gbxtotales.ResumeLayout(False)
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxconceptos As System.Windows.Forms.GroupBox

    Friend WithEvents gbxtotales As System.Windows.Forms.GroupBox
    Friend WithEvents txtMontoEnajenacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMontoAdquisicion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lbvalor As DevComponents.DotNetBar.LabelX
    Friend WithEvents lb2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNumero As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btsalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtAduana As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents txtClaveVehicular As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtValor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNumeroSerie As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNIV As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNumeroMotor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtModelo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTipo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMarca As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput

End Class
