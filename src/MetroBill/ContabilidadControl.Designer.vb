Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContabilidadControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContabilidadControl))
    Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
    Me.chbSellar = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.btnDestino = New DevComponents.DotNetBar.ButtonX()
    Me.txtDestino = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.gbxTipoDocumento = New System.Windows.Forms.GroupBox()
    Me.dtpFechaMod = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
    Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
    Me.rdbPoliza = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.rdbBalanza = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.rdbCatalogo = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.cbxTipoSolicitud = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    Me.lblTipoEnvio = New DevComponents.DotNetBar.LabelX()
    Me.txtNumTramite = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.cbxTipoEnvio = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    Me.lblNumOrden = New DevComponents.DotNetBar.LabelX()
    Me.txtNumOrden = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.lblNumTramite = New DevComponents.DotNetBar.LabelX()
    Me.lblTipoSolicitud = New DevComponents.DotNetBar.LabelX()
    Me.gbxBalanza = New System.Windows.Forms.GroupBox()
    Me.rdbExcel = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.txtArchivo = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    Me.rdbTexto = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.btnArchivo = New DevComponents.DotNetBar.ButtonX()
    Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
    Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
    Me.cbxMes = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    Me.txtAno = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
    Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
    Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
    Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
    Me.saveButton = New DevComponents.DotNetBar.ButtonX()
    Me.labelX5 = New DevComponents.DotNetBar.LabelX()
    Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
    Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
    Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
    Me.panelEx1.SuspendLayout()
    Me.gbxTipoDocumento.SuspendLayout()
    CType(Me.dtpFechaMod, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbxBalanza.SuspendLayout()
    Me.SuspendLayout()
    '
    'panelEx1
    '
    Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
    Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.panelEx1.Controls.Add(Me.chbSellar)
    Me.panelEx1.Controls.Add(Me.btnDestino)
    Me.panelEx1.Controls.Add(Me.txtDestino)
    Me.panelEx1.Controls.Add(Me.gbxTipoDocumento)
    Me.panelEx1.Controls.Add(Me.gbxBalanza)
    Me.panelEx1.Controls.Add(Me.cancelButton)
    Me.panelEx1.Controls.Add(Me.saveButton)
    Me.panelEx1.Controls.Add(Me.labelX5)
    Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.panelEx1.Location = New System.Drawing.Point(0, 0)
    Me.panelEx1.Name = "panelEx1"
    Me.panelEx1.Size = New System.Drawing.Size(600, 500)
    Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
    Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
    Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
    Me.panelEx1.Style.GradientAngle = 90
    Me.panelEx1.TabIndex = 0
    '
    'chbSellar
    '
    '
    '
    '
    Me.chbSellar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.chbSellar.Checked = True
    Me.chbSellar.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chbSellar.CheckValue = "Y"
    Me.chbSellar.Location = New System.Drawing.Point(9, 358)
    Me.chbSellar.Name = "chbSellar"
    Me.chbSellar.Size = New System.Drawing.Size(287, 23)
    Me.chbSellar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.chbSellar.TabIndex = 3
    Me.chbSellar.Text = "Sellar archivo con CSD de empresa"
    '
    'btnDestino
    '
    Me.btnDestino.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.btnDestino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDestino.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
    Me.btnDestino.Image = Global.My.Resources.Resources.folder
    Me.btnDestino.Location = New System.Drawing.Point(500, 390)
    Me.btnDestino.Name = "btnDestino"
    Me.btnDestino.Size = New System.Drawing.Size(88, 23)
    Me.btnDestino.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.btnDestino.TabIndex = 6
    '
    'txtDestino
    '
    Me.txtDestino.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.txtDestino.Border.Class = "TextBoxBorder"
    Me.txtDestino.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtDestino.ForeColor = System.Drawing.Color.Black
    Me.txtDestino.Location = New System.Drawing.Point(107, 391)
    Me.txtDestino.Name = "txtDestino"
    Me.txtDestino.Size = New System.Drawing.Size(387, 22)
    Me.txtDestino.TabIndex = 5
    '
    'gbxTipoDocumento
    '
    Me.gbxTipoDocumento.Controls.Add(Me.dtpFechaMod)
    Me.gbxTipoDocumento.Controls.Add(Me.LabelX7)
    Me.gbxTipoDocumento.Controls.Add(Me.rdbPoliza)
    Me.gbxTipoDocumento.Controls.Add(Me.rdbBalanza)
    Me.gbxTipoDocumento.Controls.Add(Me.rdbCatalogo)
    Me.gbxTipoDocumento.Controls.Add(Me.cbxTipoSolicitud)
    Me.gbxTipoDocumento.Controls.Add(Me.lblTipoEnvio)
    Me.gbxTipoDocumento.Controls.Add(Me.txtNumTramite)
    Me.gbxTipoDocumento.Controls.Add(Me.cbxTipoEnvio)
    Me.gbxTipoDocumento.Controls.Add(Me.lblNumOrden)
    Me.gbxTipoDocumento.Controls.Add(Me.txtNumOrden)
    Me.gbxTipoDocumento.Controls.Add(Me.lblNumTramite)
    Me.gbxTipoDocumento.Controls.Add(Me.lblTipoSolicitud)
    Me.gbxTipoDocumento.Location = New System.Drawing.Point(9, 210)
    Me.gbxTipoDocumento.Name = "gbxTipoDocumento"
    Me.gbxTipoDocumento.Size = New System.Drawing.Size(579, 142)
    Me.gbxTipoDocumento.TabIndex = 2
    Me.gbxTipoDocumento.TabStop = False
    Me.gbxTipoDocumento.Text = "Tipo de documento"
    '
    'dtpFechaMod
    '
    '
    '
    '
    Me.dtpFechaMod.BackgroundStyle.Class = "DateTimeInputBackground"
    Me.dtpFechaMod.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.dtpFechaMod.ButtonClear.Visible = True
    Me.dtpFechaMod.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
    Me.dtpFechaMod.ButtonDropDown.Visible = True
    Me.dtpFechaMod.CustomFormat = "yyyy-MM-dd"
    Me.dtpFechaMod.DateTimeSelectorVisibility = DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility.DateSelector
    Me.dtpFechaMod.DefaultInputValues = False
    Me.dtpFechaMod.Enabled = False
    Me.dtpFechaMod.IsPopupCalendarOpen = False
    Me.dtpFechaMod.Location = New System.Drawing.Point(467, 53)
    '
    '
    '
    Me.dtpFechaMod.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
    '
    '
    '
    Me.dtpFechaMod.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.dtpFechaMod.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
    Me.dtpFechaMod.MonthCalendar.ClearButtonVisible = True
    '
    '
    '
    Me.dtpFechaMod.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
    Me.dtpFechaMod.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
    Me.dtpFechaMod.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    Me.dtpFechaMod.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.dtpFechaMod.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
    Me.dtpFechaMod.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
    Me.dtpFechaMod.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.dtpFechaMod.MonthCalendar.DisplayMonth = New Date(2015, 2, 1, 0, 0, 0, 0)
    Me.dtpFechaMod.MonthCalendar.MarkedDates = New Date(-1) {}
    Me.dtpFechaMod.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
    '
    '
    '
    Me.dtpFechaMod.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
    Me.dtpFechaMod.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
    Me.dtpFechaMod.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
    Me.dtpFechaMod.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.dtpFechaMod.MonthCalendar.TodayButtonVisible = True
    Me.dtpFechaMod.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
    Me.dtpFechaMod.Name = "dtpFechaMod"
    Me.dtpFechaMod.Size = New System.Drawing.Size(106, 22)
    Me.dtpFechaMod.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.dtpFechaMod.TabIndex = 12
    '
    'LabelX7
    '
    '
    '
    '
    Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.LabelX7.Enabled = False
    Me.LabelX7.Location = New System.Drawing.Point(395, 51)
    Me.LabelX7.Name = "LabelX7"
    Me.LabelX7.Size = New System.Drawing.Size(66, 23)
    Me.LabelX7.TabIndex = 11
    Me.LabelX7.Text = "Fecha mod.:"
    Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'rdbPoliza
    '
    '
    '
    '
    Me.rdbPoliza.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.rdbPoliza.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.rdbPoliza.Location = New System.Drawing.Point(11, 83)
    Me.rdbPoliza.Name = "rdbPoliza"
    Me.rdbPoliza.Size = New System.Drawing.Size(150, 23)
    Me.rdbPoliza.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.rdbPoliza.TabIndex = 4
    Me.rdbPoliza.Text = "Poliza"
    '
    'rdbBalanza
    '
    '
    '
    '
    Me.rdbBalanza.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.rdbBalanza.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.rdbBalanza.Location = New System.Drawing.Point(11, 52)
    Me.rdbBalanza.Name = "rdbBalanza"
    Me.rdbBalanza.Size = New System.Drawing.Size(150, 23)
    Me.rdbBalanza.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.rdbBalanza.TabIndex = 1
    Me.rdbBalanza.Text = "Balanza de comprobación"
    '
    'rdbCatalogo
    '
    '
    '
    '
    Me.rdbCatalogo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.rdbCatalogo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.rdbCatalogo.Checked = True
    Me.rdbCatalogo.CheckState = System.Windows.Forms.CheckState.Checked
    Me.rdbCatalogo.CheckValue = "Y"
    Me.rdbCatalogo.Location = New System.Drawing.Point(11, 21)
    Me.rdbCatalogo.Name = "rdbCatalogo"
    Me.rdbCatalogo.Size = New System.Drawing.Size(118, 23)
    Me.rdbCatalogo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.rdbCatalogo.TabIndex = 0
    Me.rdbCatalogo.Text = "Catalogo de cuentas"
    '
    'cbxTipoSolicitud
    '
    Me.cbxTipoSolicitud.DisplayMember = "Text"
    Me.cbxTipoSolicitud.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    Me.cbxTipoSolicitud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbxTipoSolicitud.Enabled = False
    Me.cbxTipoSolicitud.FormattingEnabled = True
    Me.cbxTipoSolicitud.ItemHeight = 16
    Me.cbxTipoSolicitud.Location = New System.Drawing.Point(268, 84)
    Me.cbxTipoSolicitud.Name = "cbxTipoSolicitud"
    Me.cbxTipoSolicitud.Size = New System.Drawing.Size(112, 22)
    Me.cbxTipoSolicitud.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.SuperTooltip1.SetSuperTooltip(Me.cbxTipoSolicitud, New DevComponents.DotNetBar.SuperTooltipInfo("Tipo de solicitud de póliza", "", "Atributo requerido para expresar el tipo de solicitud de la póliza ( AF - Acto d" & _
            "e Fiscalización; FC - Fiscalización Compulsa; DE - Devolución; CO - Compensació" & _
            "n )", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
    Me.cbxTipoSolicitud.TabIndex = 6
    '
    'lblTipoEnvio
    '
    '
    '
    '
    Me.lblTipoEnvio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.lblTipoEnvio.Enabled = False
    Me.lblTipoEnvio.Location = New System.Drawing.Point(187, 52)
    Me.lblTipoEnvio.Name = "lblTipoEnvio"
    Me.lblTipoEnvio.Size = New System.Drawing.Size(79, 23)
    Me.lblTipoEnvio.TabIndex = 2
    Me.lblTipoEnvio.Text = "Tipo de envío:"
    Me.lblTipoEnvio.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'txtNumTramite
    '
    Me.txtNumTramite.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.txtNumTramite.Border.Class = "TextBoxBorder"
    Me.txtNumTramite.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtNumTramite.Enabled = False
    Me.txtNumTramite.ForeColor = System.Drawing.Color.Black
    Me.txtNumTramite.Location = New System.Drawing.Point(467, 112)
    Me.txtNumTramite.MaxLength = 10
    Me.txtNumTramite.Name = "txtNumTramite"
    Me.txtNumTramite.Size = New System.Drawing.Size(106, 22)
    Me.SuperTooltip1.SetSuperTooltip(Me.txtNumTramite, New DevComponents.DotNetBar.SuperTooltipInfo("Número de trámite", "Máx. 10 Caracteres. Ejemplo: ""0123456789""", resources.GetString("txtNumTramite.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Aqua))
    Me.txtNumTramite.TabIndex = 10
    '
    'cbxTipoEnvio
    '
    Me.cbxTipoEnvio.DisplayMember = "Text"
    Me.cbxTipoEnvio.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    Me.cbxTipoEnvio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbxTipoEnvio.Enabled = False
    Me.cbxTipoEnvio.FormattingEnabled = True
    Me.cbxTipoEnvio.ItemHeight = 16
    Me.cbxTipoEnvio.Location = New System.Drawing.Point(268, 52)
    Me.cbxTipoEnvio.Name = "cbxTipoEnvio"
    Me.cbxTipoEnvio.Size = New System.Drawing.Size(112, 22)
    Me.cbxTipoEnvio.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.SuperTooltip1.SetSuperTooltip(Me.cbxTipoEnvio, New DevComponents.DotNetBar.SuperTooltipInfo("Tipo de envío de balanza", "", "Atributo requerido para expresar el tipo de envío de la balanza (N - Normal; C -" & _
            " Complementaria)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
    Me.cbxTipoEnvio.TabIndex = 3
    '
    'lblNumOrden
    '
    '
    '
    '
    Me.lblNumOrden.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.lblNumOrden.Enabled = False
    Me.lblNumOrden.Location = New System.Drawing.Point(184, 112)
    Me.lblNumOrden.Name = "lblNumOrden"
    Me.lblNumOrden.Size = New System.Drawing.Size(82, 23)
    Me.lblNumOrden.TabIndex = 7
    Me.lblNumOrden.Text = "Num. orden:"
    Me.lblNumOrden.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'txtNumOrden
    '
    Me.txtNumOrden.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.txtNumOrden.Border.Class = "TextBoxBorder"
    Me.txtNumOrden.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtNumOrden.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtNumOrden.Enabled = False
    Me.txtNumOrden.ForeColor = System.Drawing.Color.Black
    Me.txtNumOrden.Location = New System.Drawing.Point(268, 112)
    Me.txtNumOrden.MaxLength = 13
    Me.txtNumOrden.Name = "txtNumOrden"
    Me.txtNumOrden.Size = New System.Drawing.Size(112, 22)
    Me.SuperTooltip1.SetSuperTooltip(Me.txtNumOrden, New DevComponents.DotNetBar.SuperTooltipInfo("Número de orden", "Máx. 13 Caracteres. Ejemplo: ""ABZ6999999/99""", resources.GetString("txtNumOrden.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Blue))
    Me.txtNumOrden.TabIndex = 8
    '
    'lblNumTramite
    '
    '
    '
    '
    Me.lblNumTramite.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.lblNumTramite.Enabled = False
    Me.lblNumTramite.Location = New System.Drawing.Point(392, 112)
    Me.lblNumTramite.Name = "lblNumTramite"
    Me.lblNumTramite.Size = New System.Drawing.Size(69, 23)
    Me.lblNumTramite.TabIndex = 9
    Me.lblNumTramite.Text = "Núm. trámite:"
    Me.lblNumTramite.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'lblTipoSolicitud
    '
    '
    '
    '
    Me.lblTipoSolicitud.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.lblTipoSolicitud.Enabled = False
    Me.lblTipoSolicitud.Location = New System.Drawing.Point(164, 84)
    Me.lblTipoSolicitud.Name = "lblTipoSolicitud"
    Me.lblTipoSolicitud.Size = New System.Drawing.Size(102, 23)
    Me.lblTipoSolicitud.TabIndex = 5
    Me.lblTipoSolicitud.Text = "Tipo de solicitud:"
    Me.lblTipoSolicitud.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'gbxBalanza
    '
    Me.gbxBalanza.Controls.Add(Me.rdbExcel)
    Me.gbxBalanza.Controls.Add(Me.txtArchivo)
    Me.gbxBalanza.Controls.Add(Me.cbxEmpresa)
    Me.gbxBalanza.Controls.Add(Me.rdbTexto)
    Me.gbxBalanza.Controls.Add(Me.btnArchivo)
    Me.gbxBalanza.Controls.Add(Me.LabelX2)
    Me.gbxBalanza.Controls.Add(Me.LabelX1)
    Me.gbxBalanza.Controls.Add(Me.cbxMes)
    Me.gbxBalanza.Controls.Add(Me.txtAno)
    Me.gbxBalanza.Controls.Add(Me.LabelX4)
    Me.gbxBalanza.Controls.Add(Me.LabelX3)
    Me.gbxBalanza.Controls.Add(Me.txtRFC)
    Me.gbxBalanza.Controls.Add(Me.LabelX6)
    Me.gbxBalanza.Location = New System.Drawing.Point(9, 84)
    Me.gbxBalanza.Name = "gbxBalanza"
    Me.gbxBalanza.Size = New System.Drawing.Size(579, 120)
    Me.gbxBalanza.TabIndex = 1
    Me.gbxBalanza.TabStop = False
    Me.gbxBalanza.Text = "Datos generales"
    '
    'rdbExcel
    '
    '
    '
    '
    Me.rdbExcel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.rdbExcel.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.rdbExcel.Checked = True
    Me.rdbExcel.CheckState = System.Windows.Forms.CheckState.Checked
    Me.rdbExcel.CheckValue = "Y"
    Me.rdbExcel.Location = New System.Drawing.Point(392, 20)
    Me.rdbExcel.Name = "rdbExcel"
    Me.rdbExcel.Size = New System.Drawing.Size(118, 23)
    Me.rdbExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.rdbExcel.TabIndex = 8
    Me.rdbExcel.Text = "Archivo de Excel"
    '
    'txtArchivo
    '
    Me.txtArchivo.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.txtArchivo.Border.Class = "TextBoxBorder"
    Me.txtArchivo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtArchivo.ForeColor = System.Drawing.Color.Black
    Me.txtArchivo.Location = New System.Drawing.Point(56, 88)
    Me.txtArchivo.Name = "txtArchivo"
    Me.txtArchivo.Size = New System.Drawing.Size(464, 22)
    Me.txtArchivo.TabIndex = 11
    '
    'cbxEmpresa
    '
    Me.cbxEmpresa.DisplayMember = "Text"
    Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbxEmpresa.FormattingEnabled = True
    Me.cbxEmpresa.ItemHeight = 16
    Me.cbxEmpresa.Location = New System.Drawing.Point(62, 22)
    Me.cbxEmpresa.Name = "cbxEmpresa"
    Me.cbxEmpresa.Size = New System.Drawing.Size(130, 22)
    Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.cbxEmpresa.TabIndex = 1
    '
    'rdbTexto
    '
    '
    '
    '
    Me.rdbTexto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.rdbTexto.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.rdbTexto.Location = New System.Drawing.Point(392, 49)
    Me.rdbTexto.Name = "rdbTexto"
    Me.rdbTexto.Size = New System.Drawing.Size(163, 23)
    Me.rdbTexto.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.rdbTexto.TabIndex = 9
    Me.rdbTexto.Text = "Archivo de texto (Layout)"
    '
    'btnArchivo
    '
    Me.btnArchivo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.btnArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnArchivo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
    Me.btnArchivo.Image = Global.My.Resources.Resources.folder
    Me.btnArchivo.Location = New System.Drawing.Point(524, 87)
    Me.btnArchivo.Name = "btnArchivo"
    Me.btnArchivo.Size = New System.Drawing.Size(49, 23)
    Me.btnArchivo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.btnArchivo.TabIndex = 12
    '
    'LabelX2
    '
    '
    '
    '
    Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.LabelX2.Location = New System.Drawing.Point(6, 88)
    Me.LabelX2.Name = "LabelX2"
    Me.LabelX2.Size = New System.Drawing.Size(48, 23)
    Me.LabelX2.TabIndex = 10
    Me.LabelX2.Text = "Archivo:"
    Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'LabelX1
    '
    '
    '
    '
    Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.LabelX1.Location = New System.Drawing.Point(5, 21)
    Me.LabelX1.Name = "LabelX1"
    Me.LabelX1.Size = New System.Drawing.Size(54, 23)
    Me.LabelX1.TabIndex = 0
    Me.LabelX1.Text = "Empresa:"
    Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'cbxMes
    '
    Me.cbxMes.DisplayMember = "Text"
    Me.cbxMes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    Me.cbxMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbxMes.FormattingEnabled = True
    Me.cbxMes.ItemHeight = 16
    Me.cbxMes.Location = New System.Drawing.Point(257, 50)
    Me.cbxMes.Name = "cbxMes"
    Me.cbxMes.Size = New System.Drawing.Size(113, 22)
    Me.cbxMes.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.SuperTooltip1.SetSuperTooltip(Me.cbxMes, New DevComponents.DotNetBar.SuperTooltipInfo("Mes de documento", "", "Atributo requerido para expresar el mes al que corresponde el documento contable.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon))
    Me.cbxMes.TabIndex = 7
    '
    'txtAno
    '
    Me.txtAno.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.txtAno.Border.Class = "TextBoxBorder"
    Me.txtAno.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtAno.ForeColor = System.Drawing.Color.Black
    Me.txtAno.Location = New System.Drawing.Point(257, 21)
    Me.txtAno.MaxLength = 4
    Me.txtAno.Name = "txtAno"
    Me.txtAno.Size = New System.Drawing.Size(113, 22)
    Me.SuperTooltip1.SetSuperTooltip(Me.txtAno, New DevComponents.DotNetBar.SuperTooltipInfo("Año de documento", "Solo valores del 2015-2099", "Atributo requerido para expresar el año al que corresponde el documento contable.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
    Me.txtAno.TabIndex = 5
    '
    'LabelX4
    '
    '
    '
    '
    Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.LabelX4.Location = New System.Drawing.Point(222, 21)
    Me.LabelX4.Name = "LabelX4"
    Me.LabelX4.Size = New System.Drawing.Size(33, 23)
    Me.LabelX4.TabIndex = 4
    Me.LabelX4.Text = "Año:"
    Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'LabelX3
    '
    '
    '
    '
    Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.LabelX3.Location = New System.Drawing.Point(222, 50)
    Me.LabelX3.Name = "LabelX3"
    Me.LabelX3.Size = New System.Drawing.Size(33, 23)
    Me.LabelX3.TabIndex = 6
    Me.LabelX3.Text = "Mes:"
    Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'txtRFC
    '
    Me.txtRFC.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.txtRFC.Border.Class = "TextBoxBorder"
    Me.txtRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtRFC.ForeColor = System.Drawing.Color.Black
    Me.txtRFC.Location = New System.Drawing.Point(62, 50)
    Me.txtRFC.MaxLength = 13
    Me.txtRFC.Name = "txtRFC"
    Me.txtRFC.Size = New System.Drawing.Size(130, 22)
    Me.SuperTooltip1.SetSuperTooltip(Me.txtRFC, New DevComponents.DotNetBar.SuperTooltipInfo("RFC contribuyente", "", "Atributo requerido para expresar el RFC del contribuyente que envía los datos.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
    Me.txtRFC.TabIndex = 3
    '
    'LabelX6
    '
    '
    '
    '
    Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.LabelX6.Location = New System.Drawing.Point(6, 50)
    Me.LabelX6.Name = "LabelX6"
    Me.LabelX6.Size = New System.Drawing.Size(54, 23)
    Me.LabelX6.TabIndex = 2
    Me.LabelX6.Text = "RFC:"
    Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
    '
    'cancelButton
    '
    Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
    Me.cancelButton.Location = New System.Drawing.Point(494, 457)
    Me.cancelButton.Name = "cancelButton"
    Me.cancelButton.Size = New System.Drawing.Size(88, 29)
    Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.cancelButton.TabIndex = 7
    Me.cancelButton.Text = "Regresar"
    '
    'saveButton
    '
    Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
    Me.saveButton.Location = New System.Drawing.Point(9, 387)
    Me.saveButton.Name = "saveButton"
    Me.saveButton.Size = New System.Drawing.Size(88, 29)
    Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.saveButton.TabIndex = 4
    Me.saveButton.Text = "Generar"
    '
    'labelX5
    '
    '
    '
    '
    Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.labelX5.Location = New System.Drawing.Point(9, 9)
    Me.labelX5.Name = "labelX5"
    Me.labelX5.Size = New System.Drawing.Size(239, 69)
    Me.labelX5.TabIndex = 0
    Me.labelX5.Text = "Generar XMLs Contabilidad Electrónica"
    Me.labelX5.TextLineAlignment = System.Drawing.StringAlignment.Near
    Me.labelX5.WordWrap = True
    '
    'GalleryContainer2
    '
    '
    '
    '
    Me.GalleryContainer2.BackgroundStyle.Class = "RibbonFileMenuColumnTwoContainer"
    Me.GalleryContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.GalleryContainer2.EnableGalleryPopup = False
    Me.GalleryContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
    Me.GalleryContainer2.MinimumSize = New System.Drawing.Size(180, 240)
    Me.GalleryContainer2.MultiLine = False
    Me.GalleryContainer2.Name = "GalleryContainer2"
    Me.GalleryContainer2.PopupUsesStandardScrollbars = False
    Me.GalleryContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    '
    'LabelItem1
    '
    Me.LabelItem1.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
    Me.LabelItem1.BorderType = DevComponents.DotNetBar.eBorderType.Etched
    Me.LabelItem1.CanCustomize = False
    Me.LabelItem1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LabelItem1.Name = "LabelItem1"
    '
    'SuperTooltip1
    '
    Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
    '
    'ContabilidadControl
    '
    Me.Controls.Add(Me.panelEx1)
    Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MinimumSize = New System.Drawing.Size(600, 500)
    Me.Name = "ContabilidadControl"
    Me.Size = New System.Drawing.Size(600, 500)
    Me.panelEx1.ResumeLayout(False)
    Me.gbxTipoDocumento.ResumeLayout(False)
    CType(Me.dtpFechaMod, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbxBalanza.ResumeLayout(False)
    Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnArchivo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rdbTexto As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblTipoEnvio As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxTipoEnvio As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxTipoSolicitud As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblTipoSolicitud As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNumTramite As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNumOrden As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblNumTramite As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblNumOrden As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtArchivo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cbxMes As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtAno As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnDestino As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtDestino As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents gbxTipoDocumento As System.Windows.Forms.GroupBox
    Friend WithEvents rdbPoliza As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rdbBalanza As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rdbCatalogo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents gbxBalanza As System.Windows.Forms.GroupBox
    Friend WithEvents chbSellar As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rdbExcel As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents dtpFechaMod As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
End Class
End Namespace
