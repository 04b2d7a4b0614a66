Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CorteControl
    Inherits System.Windows.Forms.UserControl

    'el UserControl invalida el método Dispose para limpiar la lista de componentes.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbRangoEspecificado = New System.Windows.Forms.RadioButton
        Me.rbDiaDeHoy = New System.Windows.Forms.RadioButton
        Me.dtpDesde = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.dtpHasta = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.btnImprimir = New DevComponents.DotNetBar.ButtonX
        Me.cbxSerie = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.rbtSerie = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.getBackButton = New DevComponents.DotNetBar.ButtonX
        Me.labelX5 = New DevComponents.DotNetBar.LabelX
        Me.lblNombre = New DevComponents.DotNetBar.LabelX
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem
        Me.panelEx1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtpDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.panelEx1.Controls.Add(Me.GroupBox1)
        Me.panelEx1.Controls.Add(Me.btnImprimir)
        Me.panelEx1.Controls.Add(Me.cbxSerie)
        Me.panelEx1.Controls.Add(Me.rbtSerie)
        Me.panelEx1.Controls.Add(Me.cbxEmpresa)
        Me.panelEx1.Controls.Add(Me.getBackButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Controls.Add(Me.lblNombre)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(400, 350)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbRangoEspecificado)
        Me.GroupBox1.Controls.Add(Me.rbDiaDeHoy)
        Me.GroupBox1.Controls.Add(Me.dtpDesde)
        Me.GroupBox1.Controls.Add(Me.LabelX1)
        Me.GroupBox1.Controls.Add(Me.dtpHasta)
        Me.GroupBox1.Controls.Add(Me.LabelX3)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(39, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 159)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Corte del"
        '
        'rbRangoEspecificado
        '
        Me.rbRangoEspecificado.AutoSize = True
        Me.rbRangoEspecificado.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.rbRangoEspecificado.Location = New System.Drawing.Point(18, 57)
        Me.rbRangoEspecificado.Name = "rbRangoEspecificado"
        Me.rbRangoEspecificado.Size = New System.Drawing.Size(126, 17)
        Me.rbRangoEspecificado.TabIndex = 1
        Me.rbRangoEspecificado.TabStop = True
        Me.rbRangoEspecificado.Text = "Rango especificado"
        Me.rbRangoEspecificado.UseVisualStyleBackColor = True
        '
        'rbDiaDeHoy
        '
        Me.rbDiaDeHoy.AutoSize = True
        Me.rbDiaDeHoy.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.rbDiaDeHoy.Location = New System.Drawing.Point(18, 34)
        Me.rbDiaDeHoy.Name = "rbDiaDeHoy"
        Me.rbDiaDeHoy.Size = New System.Drawing.Size(80, 17)
        Me.rbDiaDeHoy.TabIndex = 0
        Me.rbDiaDeHoy.TabStop = True
        Me.rbDiaDeHoy.Text = "Día de hoy"
        Me.rbDiaDeHoy.UseVisualStyleBackColor = True
        '
        'dtpDesde
        '
        Me.dtpDesde.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dtpDesde.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpDesde.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpDesde.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpDesde.ButtonDropDown.Visible = True
        Me.dtpDesde.Enabled = False
        Me.dtpDesde.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dtpDesde.IsPopupCalendarOpen = False
        Me.dtpDesde.Location = New System.Drawing.Point(99, 89)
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
        Me.dtpDesde.MonthCalendar.DisplayMonth = New Date(2013, 5, 1, 0, 0, 0, 0)
        Me.dtpDesde.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpDesde.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground2
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.dtpDesde.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDesde.MonthCalendar.TodayButtonVisible = True
        Me.dtpDesde.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(125, 22)
        Me.dtpDesde.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.dtpDesde.TabIndex = 3
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Enabled = False
        Me.LabelX1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LabelX1.Location = New System.Drawing.Point(18, 89)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 2
        Me.LabelX1.Text = "Desde:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dtpHasta
        '
        Me.dtpHasta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dtpHasta.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpHasta.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpHasta.ButtonDropDown.Visible = True
        Me.dtpHasta.Enabled = False
        Me.dtpHasta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dtpHasta.IsPopupCalendarOpen = False
        Me.dtpHasta.Location = New System.Drawing.Point(99, 117)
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
        Me.dtpHasta.MonthCalendar.DisplayMonth = New Date(2013, 5, 1, 0, 0, 0, 0)
        Me.dtpHasta.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpHasta.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground2
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.dtpHasta.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpHasta.MonthCalendar.TodayButtonVisible = True
        Me.dtpHasta.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(125, 22)
        Me.dtpHasta.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.dtpHasta.TabIndex = 5
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Enabled = False
        Me.LabelX3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LabelX3.Location = New System.Drawing.Point(18, 118)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(75, 23)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Hasta:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnImprimir
        '
        Me.btnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnImprimir.Location = New System.Drawing.Point(197, 305)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(88, 29)
        Me.btnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnImprimir.TabIndex = 6
        Me.btnImprimir.Text = "&Imprimir"
        '
        'cbxSerie
        '
        Me.cbxSerie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxSerie.DisplayMember = "Text"
        Me.cbxSerie.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSerie.Enabled = False
        Me.cbxSerie.FormattingEnabled = True
        Me.cbxSerie.ItemHeight = 16
        Me.cbxSerie.Location = New System.Drawing.Point(186, 89)
        Me.cbxSerie.Name = "cbxSerie"
        Me.cbxSerie.Size = New System.Drawing.Size(170, 22)
        Me.cbxSerie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxSerie.TabIndex = 4
        '
        'rbtSerie
        '
        '
        '
        '
        Me.rbtSerie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rbtSerie.Location = New System.Drawing.Point(132, 88)
        Me.rbtSerie.Name = "rbtSerie"
        Me.rbtSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtSerie.Size = New System.Drawing.Size(48, 23)
        Me.rbtSerie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.rbtSerie.TabIndex = 3
        Me.rbtSerie.Text = "Serie:"
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(132, 62)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(224, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxEmpresa.TabIndex = 2
        '
        'getBackButton
        '
        Me.getBackButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.getBackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.getBackButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.getBackButton.Location = New System.Drawing.Point(291, 305)
        Me.getBackButton.Name = "getBackButton"
        Me.getBackButton.Size = New System.Drawing.Size(88, 29)
        Me.getBackButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.getBackButton.TabIndex = 7
        Me.getBackButton.Text = "Regresar"
        '
        'labelX5
        '
        '
        '
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(183, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Corte del día"
        '
        'lblNombre
        '
        '
        '
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.Location = New System.Drawing.Point(51, 62)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(75, 20)
        Me.lblNombre.TabIndex = 1
        Me.lblNombre.Text = "Empresa:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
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
        '
        '
        '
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
        'CorteControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(400, 350)
        Me.Name = "CorteControl"
        Me.Size = New System.Drawing.Size(400, 350)
        Me.panelEx1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtpDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpHasta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private getBackButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Private lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents dtpHasta As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpDesde As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents cbxSerie As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents rbtSerie As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnImprimir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbRangoEspecificado As System.Windows.Forms.RadioButton
    Friend WithEvents rbDiaDeHoy As System.Windows.Forms.RadioButton

End Class
End Namespace
