<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmconsumoCombustible
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmconsumoCombustible))
        Me.gbxconceptos = New System.Windows.Forms.GroupBox()
        Me.txtNumCuenta = New System.Windows.Forms.TextBox()
        Me.lbxImporte = New DevComponents.DotNetBar.LabelX()
        Me.txtValorUnitario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtFolio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNombreCombustible = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCantidad = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtClaveEstacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRfcReceptor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lbxImport = New DevComponents.DotNetBar.LabelX()
        Me.lbvalor = New DevComponents.DotNetBar.LabelX()
        Me.lbfolio = New DevComponents.DotNetBar.LabelX()
        Me.lbcombustible = New DevComponents.DotNetBar.LabelX()
        Me.lbcantidad = New DevComponents.DotNetBar.LabelX()
        Me.lbclave = New DevComponents.DotNetBar.LabelX()
        Me.lbrfc = New DevComponents.DotNetBar.LabelX()
        Me.lb3fecha = New DevComponents.DotNetBar.LabelX()
        Me.lb2 = New DevComponents.DotNetBar.LabelX()
        Me.gbxtotales = New System.Windows.Forms.GroupBox()
        Me.lbxImporteImpuesto = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.lbxTotal = New DevComponents.DotNetBar.LabelX()
        Me.txtTasa = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lbxSubtotal = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.txtIdentificador = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.cbxImpuesto = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.iva = New DevComponents.Editors.ComboItem()
        Me.ieps = New DevComponents.Editors.ComboItem()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.btAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.btsalir = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.gbxconceptos.SuspendLayout()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxtotales.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxconceptos
        '
        Me.gbxconceptos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbxconceptos.Controls.Add(Me.txtNumCuenta)
        Me.gbxconceptos.Controls.Add(Me.lbxImporte)
        Me.gbxconceptos.Controls.Add(Me.txtValorUnitario)
        Me.gbxconceptos.Controls.Add(Me.txtFolio)
        Me.gbxconceptos.Controls.Add(Me.txtNombreCombustible)
        Me.gbxconceptos.Controls.Add(Me.txtCantidad)
        Me.gbxconceptos.Controls.Add(Me.txtClaveEstacion)
        Me.gbxconceptos.Controls.Add(Me.txtRfcReceptor)
        Me.gbxconceptos.Controls.Add(Me.dtpFecha)
        Me.gbxconceptos.Controls.Add(Me.lbxImport)
        Me.gbxconceptos.Controls.Add(Me.lbvalor)
        Me.gbxconceptos.Controls.Add(Me.lbfolio)
        Me.gbxconceptos.Controls.Add(Me.lbcombustible)
        Me.gbxconceptos.Controls.Add(Me.lbcantidad)
        Me.gbxconceptos.Controls.Add(Me.lbclave)
        Me.gbxconceptos.Controls.Add(Me.lbrfc)
        Me.gbxconceptos.Controls.Add(Me.lb3fecha)
        Me.gbxconceptos.Controls.Add(Me.lb2)
        Me.gbxconceptos.Location = New System.Drawing.Point(10, 56)
        Me.gbxconceptos.Name = "gbxconceptos"
        Me.gbxconceptos.Size = New System.Drawing.Size(459, 176)
        Me.gbxconceptos.TabIndex = 0
        Me.gbxconceptos.TabStop = False
        Me.gbxconceptos.Text = "Conceptos"
        '
        'txtNumCuenta
        '
        Me.txtNumCuenta.Location = New System.Drawing.Point(111, 25)
        Me.txtNumCuenta.Name = "txtNumCuenta"
        Me.txtNumCuenta.Size = New System.Drawing.Size(111, 20)
        Me.txtNumCuenta.TabIndex = 1
        '
        'lbxImporte
        '
        Me.lbxImporte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxImporte.Location = New System.Drawing.Point(343, 143)
        Me.lbxImporte.Name = "lbxImporte"
        Me.lbxImporte.Size = New System.Drawing.Size(100, 23)
        Me.lbxImporte.TabIndex = 21
        Me.lbxImporte.Text = "$0.00"
        Me.lbxImporte.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtValorUnitario
        '
        Me.txtValorUnitario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtValorUnitario.Border.Class = "TextBoxBorder"
        Me.txtValorUnitario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValorUnitario.ForeColor = System.Drawing.Color.Black
        Me.txtValorUnitario.Location = New System.Drawing.Point(343, 25)
        Me.txtValorUnitario.MaxLength = 10
        Me.txtValorUnitario.Name = "txtValorUnitario"
        Me.txtValorUnitario.Size = New System.Drawing.Size(100, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtValorUnitario, New DevComponents.DotNetBar.SuperTooltipInfo("Valor Unitario del combustible por Litro", "", "Define el precio unitario del combustible adquirido", Global.My.Resources.Resources.money_dollar, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtValorUnitario.TabIndex = 5
        Me.txtValorUnitario.Text = "0.00"
        Me.txtValorUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtFolio.Border.Class = "TextBoxBorder"
        Me.txtFolio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolio.ForeColor = System.Drawing.Color.Black
        Me.txtFolio.Location = New System.Drawing.Point(343, 80)
        Me.txtFolio.MaxLength = 10
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(100, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtFolio, New DevComponents.DotNetBar.SuperTooltipInfo("Folio de Operacion", "", "Requerido para referir el número de folio de cada operación realizada por cada mo" &
                "nedero electrónico", Global.My.Resources.Resources.NotaCredito, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtFolio.TabIndex = 7
        '
        'txtNombreCombustible
        '
        Me.txtNombreCombustible.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNombreCombustible.Border.Class = "TextBoxBorder"
        Me.txtNombreCombustible.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreCombustible.ForeColor = System.Drawing.Color.Black
        Me.txtNombreCombustible.Location = New System.Drawing.Point(343, 51)
        Me.txtNombreCombustible.MaxLength = 10
        Me.txtNombreCombustible.Name = "txtNombreCombustible"
        Me.txtNombreCombustible.Size = New System.Drawing.Size(100, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNombreCombustible, New DevComponents.DotNetBar.SuperTooltipInfo("Nombre de Combustible", "Ejemplo Magna, Premium", "Utilizado para expresar el nombre del combustible adquirido", Global.My.Resources.Resources.gas1, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtNombreCombustible.TabIndex = 6
        '
        'txtCantidad
        '
        Me.txtCantidad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCantidad.Border.Class = "TextBoxBorder"
        Me.txtCantidad.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCantidad.ForeColor = System.Drawing.Color.Black
        Me.txtCantidad.Location = New System.Drawing.Point(343, 109)
        Me.txtCantidad.MaxLength = 10
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(100, 20)
        Me.txtCantidad.TabIndex = 8
        Me.txtCantidad.Text = "0.00"
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtClaveEstacion
        '
        Me.txtClaveEstacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtClaveEstacion.Border.Class = "TextBoxBorder"
        Me.txtClaveEstacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtClaveEstacion.ForeColor = System.Drawing.Color.Black
        Me.txtClaveEstacion.Location = New System.Drawing.Point(111, 109)
        Me.txtClaveEstacion.MaxLength = 10
        Me.txtClaveEstacion.Name = "txtClaveEstacion"
        Me.txtClaveEstacion.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtClaveEstacion, New DevComponents.DotNetBar.SuperTooltipInfo("Clave de Estación", "", "Expresa la clave de cliente de la estación de servicio, a 10 caracteres, cuando" &
                " sea requerido.", Global.My.Resources.Resources.autos, Nothing, DevComponents.DotNetBar.eTooltipColor.Red))
        Me.txtClaveEstacion.TabIndex = 4
        '
        'txtRfcReceptor
        '
        Me.txtRfcReceptor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRfcReceptor.Border.Class = "TextBoxBorder"
        Me.txtRfcReceptor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRfcReceptor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRfcReceptor.ForeColor = System.Drawing.Color.Black
        Me.txtRfcReceptor.Location = New System.Drawing.Point(111, 80)
        Me.txtRfcReceptor.MaxLength = 15
        Me.txtRfcReceptor.Name = "txtRfcReceptor"
        Me.txtRfcReceptor.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtRfcReceptor, New DevComponents.DotNetBar.SuperTooltipInfo("RFC receptor", "", "El RFC de la persona a quien se le esta realizando la factura.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtRfcReceptor.TabIndex = 3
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
        Me.dtpFecha.CustomFormat = "yyyy-MM-ddTHH:mm:ss"
        Me.dtpFecha.DateTimeSelectorVisibility = DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility.Both
        Me.dtpFecha.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtpFecha.IsPopupCalendarOpen = False
        Me.dtpFecha.Location = New System.Drawing.Point(111, 51)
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
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.DayClickAutoClosePopup = False
        Me.dtpFecha.MonthCalendar.DisplayMonth = New Date(2014, 3, 1, 0, 0, 0, 0)
        Me.dtpFecha.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFecha.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.dtpFecha.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.MonthCalendar.TodayButtonVisible = True
        Me.dtpFecha.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(111, 20)
        Me.dtpFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpFecha.TabIndex = 2
        '
        'lbxImport
        '
        Me.lbxImport.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxImport.Location = New System.Drawing.Point(261, 143)
        Me.lbxImport.Name = "lbxImport"
        Me.lbxImport.Size = New System.Drawing.Size(75, 23)
        Me.lbxImport.TabIndex = 8
        Me.lbxImport.Text = "Importe:"
        Me.lbxImport.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbvalor
        '
        Me.lbvalor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbvalor.ForeColor = System.Drawing.Color.Red
        Me.lbvalor.Location = New System.Drawing.Point(225, 28)
        Me.lbvalor.Name = "lbvalor"
        Me.lbvalor.Size = New System.Drawing.Size(111, 17)
        Me.lbvalor.TabIndex = 7
        Me.lbvalor.Text = "*Valor Unitario"
        Me.lbvalor.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbfolio
        '
        Me.lbfolio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbfolio.ForeColor = System.Drawing.Color.Red
        Me.lbfolio.Location = New System.Drawing.Point(225, 79)
        Me.lbfolio.Name = "lbfolio"
        Me.lbfolio.Size = New System.Drawing.Size(111, 17)
        Me.lbfolio.TabIndex = 6
        Me.lbfolio.Text = "*Folio de Operación"
        Me.lbfolio.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbcombustible
        '
        Me.lbcombustible.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbcombustible.ForeColor = System.Drawing.Color.Red
        Me.lbcombustible.Location = New System.Drawing.Point(225, 45)
        Me.lbcombustible.Name = "lbcombustible"
        Me.lbcombustible.Size = New System.Drawing.Size(111, 27)
        Me.lbcombustible.TabIndex = 5
        Me.lbcombustible.Text = "*Nombre de " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Combustible"
        Me.lbcombustible.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbcantidad
        '
        Me.lbcantidad.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbcantidad.ForeColor = System.Drawing.Color.Red
        Me.lbcantidad.Location = New System.Drawing.Point(225, 108)
        Me.lbcantidad.Name = "lbcantidad"
        Me.lbcantidad.Size = New System.Drawing.Size(111, 17)
        Me.lbcantidad.TabIndex = 4
        Me.lbcantidad.Text = "*Cantidad"
        Me.lbcantidad.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbclave
        '
        Me.lbclave.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbclave.ForeColor = System.Drawing.Color.Red
        Me.lbclave.Location = New System.Drawing.Point(6, 108)
        Me.lbclave.Name = "lbclave"
        Me.lbclave.Size = New System.Drawing.Size(99, 17)
        Me.lbclave.TabIndex = 3
        Me.lbclave.Text = "*Clave de Estación"
        Me.lbclave.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbrfc
        '
        Me.lbrfc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbrfc.ForeColor = System.Drawing.Color.Red
        Me.lbrfc.Location = New System.Drawing.Point(6, 79)
        Me.lbrfc.Name = "lbrfc"
        Me.lbrfc.Size = New System.Drawing.Size(99, 17)
        Me.lbrfc.TabIndex = 2
        Me.lbrfc.Text = "*RFC Receptor"
        Me.lbrfc.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lb3fecha
        '
        Me.lb3fecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lb3fecha.ForeColor = System.Drawing.Color.Red
        Me.lb3fecha.Location = New System.Drawing.Point(6, 50)
        Me.lb3fecha.Name = "lb3fecha"
        Me.lb3fecha.Size = New System.Drawing.Size(99, 17)
        Me.lb3fecha.TabIndex = 1
        Me.lb3fecha.Text = "*Fecha"
        Me.lb3fecha.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lb2
        '
        Me.lb2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lb2.ForeColor = System.Drawing.Color.Red
        Me.lb2.Location = New System.Drawing.Point(6, 28)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(99, 17)
        Me.lb2.TabIndex = 0
        Me.lb2.Text = "*Numero de " & Global.Microsoft.VisualBasic.ChrW(13) & "Cuenta"
        Me.lb2.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lb2.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'gbxtotales
        '
        Me.gbxtotales.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbxtotales.Controls.Add(Me.lbxImporteImpuesto)
        Me.gbxtotales.Controls.Add(Me.LabelX20)
        Me.gbxtotales.Controls.Add(Me.lbxTotal)
        Me.gbxtotales.Controls.Add(Me.txtTasa)
        Me.gbxtotales.Controls.Add(Me.lbxSubtotal)
        Me.gbxtotales.Controls.Add(Me.LabelX17)
        Me.gbxtotales.Controls.Add(Me.txtIdentificador)
        Me.gbxtotales.Controls.Add(Me.LabelX16)
        Me.gbxtotales.Controls.Add(Me.LabelX13)
        Me.gbxtotales.Controls.Add(Me.cbxImpuesto)
        Me.gbxtotales.Controls.Add(Me.LabelX12)
        Me.gbxtotales.Controls.Add(Me.LabelX11)
        Me.gbxtotales.Location = New System.Drawing.Point(10, 238)
        Me.gbxtotales.Name = "gbxtotales"
        Me.gbxtotales.Size = New System.Drawing.Size(459, 91)
        Me.gbxtotales.TabIndex = 1
        Me.gbxtotales.TabStop = False
        Me.gbxtotales.Text = "Totales"
        '
        'lbxImporteImpuesto
        '
        Me.lbxImporteImpuesto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxImporteImpuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxImporteImpuesto.Location = New System.Drawing.Point(343, 37)
        Me.lbxImporteImpuesto.Name = "lbxImporteImpuesto"
        Me.lbxImporteImpuesto.Size = New System.Drawing.Size(100, 23)
        Me.lbxImporteImpuesto.TabIndex = 22
        Me.lbxImporteImpuesto.Text = "$0.00"
        Me.lbxImporteImpuesto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX20
        '
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Location = New System.Drawing.Point(261, 37)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(75, 23)
        Me.LabelX20.TabIndex = 21
        Me.LabelX20.Text = "Impuestos:"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbxTotal
        '
        Me.lbxTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxTotal.Location = New System.Drawing.Point(343, 56)
        Me.lbxTotal.Name = "lbxTotal"
        Me.lbxTotal.Size = New System.Drawing.Size(100, 23)
        Me.lbxTotal.TabIndex = 6
        Me.lbxTotal.Text = "$0.00"
        Me.lbxTotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTasa
        '
        Me.txtTasa.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtTasa.Border.Class = "TextBoxBorder"
        Me.txtTasa.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTasa.ForeColor = System.Drawing.Color.Black
        Me.txtTasa.Location = New System.Drawing.Point(142, 64)
        Me.txtTasa.MaxLength = 10
        Me.txtTasa.Name = "txtTasa"
        Me.txtTasa.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtTasa, New DevComponents.DotNetBar.SuperTooltipInfo("Tasa", "", "Expresa la tasa del impuesto por cada concepto amparado en el comprobante", Global.My.Resources.Resources.Discount, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtTasa.TabIndex = 11
        Me.txtTasa.Text = "0"
        Me.txtTasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbxSubtotal
        '
        Me.lbxSubtotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxSubtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxSubtotal.Location = New System.Drawing.Point(343, 19)
        Me.lbxSubtotal.Name = "lbxSubtotal"
        Me.lbxSubtotal.Size = New System.Drawing.Size(100, 23)
        Me.lbxSubtotal.TabIndex = 5
        Me.lbxSubtotal.Text = "$0.00"
        Me.lbxSubtotal.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX17
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.ForeColor = System.Drawing.Color.Red
        Me.LabelX17.Location = New System.Drawing.Point(48, 61)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(75, 23)
        Me.LabelX17.TabIndex = 20
        Me.LabelX17.Text = "*Tasa %"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtIdentificador
        '
        Me.txtIdentificador.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtIdentificador.Border.Class = "TextBoxBorder"
        Me.txtIdentificador.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIdentificador.ForeColor = System.Drawing.Color.Black
        Me.txtIdentificador.Location = New System.Drawing.Point(142, 19)
        Me.txtIdentificador.MaxLength = 10
        Me.txtIdentificador.Name = "txtIdentificador"
        Me.txtIdentificador.Size = New System.Drawing.Size(111, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtIdentificador, New DevComponents.DotNetBar.SuperTooltipInfo("Identificador", "", "Expresa el identificador o número del monedero electrónico", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
        Me.txtIdentificador.TabIndex = 9
        '
        'LabelX16
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.ForeColor = System.Drawing.Color.Red
        Me.LabelX16.Location = New System.Drawing.Point(48, 38)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(75, 23)
        Me.LabelX16.TabIndex = 19
        Me.LabelX16.Text = "*Impuesto"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX13
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(261, 56)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(75, 23)
        Me.LabelX13.TabIndex = 2
        Me.LabelX13.Text = "Total:"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxImpuesto
        '
        Me.cbxImpuesto.DisplayMember = "Text"
        Me.cbxImpuesto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxImpuesto.FormattingEnabled = True
        Me.cbxImpuesto.ItemHeight = 14
        Me.cbxImpuesto.Items.AddRange(New Object() {Me.iva, Me.ieps})
        Me.cbxImpuesto.Location = New System.Drawing.Point(142, 42)
        Me.cbxImpuesto.Name = "cbxImpuesto"
        Me.cbxImpuesto.Size = New System.Drawing.Size(111, 20)
        Me.cbxImpuesto.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cbxImpuesto, New DevComponents.DotNetBar.SuperTooltipInfo("Tipo de Impuesto", "Tipo: IVA o IESP", "Se defiine el tipo de impuesto que sera utilizado", Global.My.Resources.Resources.coins_in_hand, Nothing, DevComponents.DotNetBar.eTooltipColor.Red))
        Me.cbxImpuesto.TabIndex = 10
        '
        'iva
        '
        Me.iva.Text = "IVA"
        '
        'ieps
        '
        Me.ieps.Text = "IEPS"
        '
        'LabelX12
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(261, 19)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(75, 23)
        Me.LabelX12.TabIndex = 1
        Me.LabelX12.Text = "SubTotal:"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.ForeColor = System.Drawing.Color.Red
        Me.LabelX11.Location = New System.Drawing.Point(6, 16)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(130, 23)
        Me.LabelX11.TabIndex = 0
        Me.LabelX11.Text = "*Numero de Identificador"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btAceptar
        '
        Me.btAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btAceptar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btAceptar.Location = New System.Drawing.Point(313, 335)
        Me.btAceptar.Name = "btAceptar"
        Me.btAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btAceptar.TabIndex = 12
        Me.btAceptar.Text = "&Aceptar"
        '
        'btsalir
        '
        Me.btsalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btsalir.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btsalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btsalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btsalir.Image = Global.My.Resources.Resources.Cancelar
        Me.btsalir.Location = New System.Drawing.Point(394, 335)
        Me.btsalir.Name = "btsalir"
        Me.btsalir.Size = New System.Drawing.Size(75, 23)
        Me.btsalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btsalir.TabIndex = 13
        Me.btsalir.Text = "&Salir"
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Red
        Me.LabelX1.Location = New System.Drawing.Point(10, 335)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(222, 23)
        Me.LabelX1.TabIndex = 14
        Me.LabelX1.Text = "Nota: Los Campos con (*) son Obligatorios"
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Image = Global.My.Resources.Resources.gas
        Me.lblTitulo.Location = New System.Drawing.Point(10, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(294, 32)
        Me.lblTitulo.TabIndex = 15
        Me.lblTitulo.Text = "Consumo de Combustible"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'frmconsumoCombustible
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(479, 371)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.btsalir)
        Me.Controls.Add(Me.btAceptar)
        Me.Controls.Add(Me.gbxtotales)
        Me.Controls.Add(Me.gbxconceptos)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmconsumoCombustible"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Complemento de Consumo de Combustible"
        Me.gbxconceptos.ResumeLayout(False)
        Me.gbxconceptos.PerformLayout()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxtotales.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxconceptos As System.Windows.Forms.GroupBox
    Friend WithEvents gbxtotales As System.Windows.Forms.GroupBox
    Friend WithEvents txtValorUnitario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtFolio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNombreCombustible As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCantidad As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtClaveEstacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRfcReceptor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents dtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lbxImport As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbvalor As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbfolio As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbcombustible As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbcantidad As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbclave As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbrfc As DevComponents.DotNetBar.LabelX
    Friend WithEvents lb3fecha As DevComponents.DotNetBar.LabelX
    Friend WithEvents lb2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbxTotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbxSubtotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtIdentificador As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btsalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lbxImporte As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTasa As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxImpuesto As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lbxImporteImpuesto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents iva As DevComponents.Editors.ComboItem
    Public WithEvents ieps As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents txtNumCuenta As System.Windows.Forms.TextBox
End Class
