<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCFDIDonatarias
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCFDIDonatarias))
        Me.lblPersona = New DevComponents.DotNetBar.LabelX
        Me.labelX5 = New DevComponents.DotNetBar.LabelX
        Me.labelX2 = New DevComponents.DotNetBar.LabelX
        Me.txtNoAutorizacion = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.lblNombre = New DevComponents.DotNetBar.LabelX
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX
        Me.btnCancelButton = New DevComponents.DotNetBar.ButtonX
        Me.dtpFechaAutorizacion = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.rtbLeyenda = New DevComponents.DotNetBar.Controls.RichTextBoxEx
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        CType(Me.dtpFechaAutorizacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPersona
        '
        '
        '
        '
        Me.lblPersona.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPersona.ForeColor = System.Drawing.Color.Red
        Me.lblPersona.Location = New System.Drawing.Point(13, 128)
        Me.lblPersona.Name = "lblPersona"
        Me.lblPersona.Size = New System.Drawing.Size(108, 23)
        Me.lblPersona.TabIndex = 5
        Me.lblPersona.Text = "*Leyenda:"
        '
        'labelX5
        '
        '
        '
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(12, 12)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(345, 60)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Agregar Complemento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Donatarias"
        '
        'labelX2
        '
        '
        '
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX2.ForeColor = System.Drawing.Color.Red
        Me.labelX2.Location = New System.Drawing.Point(0, 78)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(121, 20)
        Me.labelX2.TabIndex = 1
        Me.labelX2.Text = "*N. Autorización:"
        Me.labelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNoAutorizacion
        '
        Me.txtNoAutorizacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNoAutorizacion.Border.Class = "TextBoxBorder"
        Me.txtNoAutorizacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoAutorizacion.ForeColor = System.Drawing.Color.Black
        Me.txtNoAutorizacion.Location = New System.Drawing.Point(127, 78)
        Me.txtNoAutorizacion.MaxLength = 100
        Me.txtNoAutorizacion.Name = "txtNoAutorizacion"
        Me.txtNoAutorizacion.Size = New System.Drawing.Size(127, 20)
        Me.txtNoAutorizacion.TabIndex = 2
        Me.txtNoAutorizacion.Tag = "noAutorizacion"
        Me.ToolTip1.SetToolTip(Me.txtNoAutorizacion, resources.GetString("txtNoAutorizacion.ToolTip"))
        '
        'lblNombre
        '
        '
        '
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.ForeColor = System.Drawing.Color.Red
        Me.lblNombre.Location = New System.Drawing.Point(0, 102)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(121, 20)
        Me.lblNombre.TabIndex = 3
        Me.lblNombre.Text = "*Fecha de Autorización:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(143, 287)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(111, 23)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAceptar.TabIndex = 8
        Me.btnAceptar.Text = "&Agregar datos"
        '
        'btnCancelButton
        '
        Me.btnCancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelButton.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCancelButton.Location = New System.Drawing.Point(260, 287)
        Me.btnCancelButton.Name = "btnCancelButton"
        Me.btnCancelButton.Size = New System.Drawing.Size(111, 23)
        Me.btnCancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCancelButton.TabIndex = 7
        Me.btnCancelButton.Text = "&Quitar datos"
        '
        'dtpFechaAutorizacion
        '
        Me.dtpFechaAutorizacion.AutoResolveFreeTextEntries = False
        '
        '
        '
        Me.dtpFechaAutorizacion.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFechaAutorizacion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaAutorizacion.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpFechaAutorizacion.ButtonDropDown.Visible = True
        Me.dtpFechaAutorizacion.IsPopupCalendarOpen = False
        Me.dtpFechaAutorizacion.Location = New System.Drawing.Point(127, 104)
        '
        '
        '
        Me.dtpFechaAutorizacion.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaAutorizacion.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaAutorizacion.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFechaAutorizacion.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpFechaAutorizacion.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpFechaAutorizacion.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaAutorizacion.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFechaAutorizacion.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpFechaAutorizacion.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFechaAutorizacion.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFechaAutorizacion.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaAutorizacion.MonthCalendar.DisplayMonth = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.dtpFechaAutorizacion.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFechaAutorizacion.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFechaAutorizacion.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.dtpFechaAutorizacion.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFechaAutorizacion.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.dtpFechaAutorizacion.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFechaAutorizacion.MonthCalendar.TodayButtonVisible = True
        Me.dtpFechaAutorizacion.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFechaAutorizacion.Name = "dtpFechaAutorizacion"
        Me.dtpFechaAutorizacion.Size = New System.Drawing.Size(127, 20)
        Me.dtpFechaAutorizacion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpFechaAutorizacion.TabIndex = 4
        Me.dtpFechaAutorizacion.Tag = "fechaAutorizacion"
        Me.ToolTip1.SetToolTip(Me.dtpFechaAutorizacion, resources.GetString("dtpFechaAutorizacion.ToolTip"))
        '
        'rtbLeyenda
        '
        '
        '
        '
        Me.rtbLeyenda.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.rtbLeyenda.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rtbLeyenda.Location = New System.Drawing.Point(13, 157)
        Me.rtbLeyenda.Name = "rtbLeyenda"
        Me.rtbLeyenda.Size = New System.Drawing.Size(358, 91)
        Me.rtbLeyenda.TabIndex = 6
        Me.rtbLeyenda.Tag = "leyenda"
        Me.ToolTip1.SetToolTip(Me.rtbLeyenda, "Atributo requerido para señalar de manera expresa que el comprobante que se expide" & _
                " se deriva de un donativo.")
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Red
        Me.LabelX1.Location = New System.Drawing.Point(12, 258)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(259, 23)
        Me.LabelX1.TabIndex = 28
        Me.LabelX1.Text = "*Nota: Los campos con (*) son obligatorios"
        Me.LabelX1.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX1.WordWrap = True
        '
        'frmCFDIDonatarias
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(383, 321)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.rtbLeyenda)
        Me.Controls.Add(Me.dtpFechaAutorizacion)
        Me.Controls.Add(Me.btnCancelButton)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblPersona)
        Me.Controls.Add(Me.labelX5)
        Me.Controls.Add(Me.labelX2)
        Me.Controls.Add(Me.txtNoAutorizacion)
        Me.Controls.Add(Me.lblNombre)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(393, 354)
        Me.MinimumSize = New System.Drawing.Size(393, 354)
        Me.Name = "frmCFDIDonatarias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Donatarias"
        CType(Me.dtpFechaAutorizacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPersona As DevComponents.DotNetBar.LabelX
    Private WithEvents labelX5 As DevComponents.DotNetBar.LabelX
    Private WithEvents labelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtNoAutorizacion As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancelButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtpFechaAutorizacion As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents rtbLeyenda As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
End Class
