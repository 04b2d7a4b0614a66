<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTurista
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTurista))
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtVuelo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtEmpresa = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtNacionalidad = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoIdentificacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtNoPasaporte = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.cbxVia = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.aerea = New DevComponents.Editors.ComboItem()
        Me.terreste = New DevComponents.Editors.ComboItem()
        Me.maritima = New DevComponents.Editors.ComboItem()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cbxTransito = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.arribo = New DevComponents.Editors.ComboItem()
        Me.salida = New DevComponents.Editors.ComboItem()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitulo
        '
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Image = Global.My.Resources.Resources.vcard_add
        Me.lblTitulo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(129, 32)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Turista"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Red
        Me.LabelX1.Location = New System.Drawing.Point(4, 29)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(146, 23)
        Me.LabelX1.TabIndex = 8
        Me.LabelX1.Text = "*Fecha de Arribo o de Salida:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dtpFecha
        '
        '
        '
        '
        Me.dtpFecha.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFecha.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFecha.ButtonDropDown.Shortcut = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), DevComponents.DotNetBar.eShortcut)
        Me.dtpFecha.ButtonDropDown.Visible = True
        Me.dtpFecha.CustomFormat = "yyyy-MM-ddThh:mm:ss"
        Me.dtpFecha.DateTimeSelectorVisibility = DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility.Both
        Me.dtpFecha.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.dtpFecha.IsPopupCalendarOpen = False
        Me.dtpFecha.Location = New System.Drawing.Point(157, 29)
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
        Me.dtpFecha.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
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
        Me.dtpFecha.Size = New System.Drawing.Size(200, 20)
        Me.dtpFecha.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpFecha.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelX8)
        Me.GroupBox1.Controls.Add(Me.txtVuelo)
        Me.GroupBox1.Controls.Add(Me.txtEmpresa)
        Me.GroupBox1.Controls.Add(Me.LabelX7)
        Me.GroupBox1.Controls.Add(Me.LabelX6)
        Me.GroupBox1.Controls.Add(Me.txtNacionalidad)
        Me.GroupBox1.Controls.Add(Me.txtNoIdentificacion)
        Me.GroupBox1.Controls.Add(Me.LabelX5)
        Me.GroupBox1.Controls.Add(Me.txtNoPasaporte)
        Me.GroupBox1.Controls.Add(Me.LabelX4)
        Me.GroupBox1.Controls.Add(Me.cbxVia)
        Me.GroupBox1.Controls.Add(Me.LabelX3)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Controls.Add(Me.cbxTransito)
        Me.GroupBox1.Controls.Add(Me.dtpFecha)
        Me.GroupBox1.Controls.Add(Me.LabelX1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 259)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos del Turista"
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.Color.Red
        Me.LabelX8.Location = New System.Drawing.Point(6, 212)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(147, 23)
        Me.LabelX8.TabIndex = 15
        Me.LabelX8.Text = "*Número de Vuelo:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtVuelo
        '
        Me.txtVuelo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVuelo.Border.Class = "TextBoxBorder"
        Me.txtVuelo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVuelo.ForeColor = System.Drawing.Color.Black
        Me.txtVuelo.Location = New System.Drawing.Point(157, 212)
        Me.txtVuelo.MaxLength = 20
        Me.txtVuelo.Name = "txtVuelo"
        Me.txtVuelo.Size = New System.Drawing.Size(200, 20)
        Me.txtVuelo.TabIndex = 7
        Me.txtVuelo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEmpresa
        '
        Me.txtEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEmpresa.Border.Class = "TextBoxBorder"
        Me.txtEmpresa.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmpresa.ForeColor = System.Drawing.Color.Black
        Me.txtEmpresa.Location = New System.Drawing.Point(157, 186)
        Me.txtEmpresa.MaxLength = 20
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New System.Drawing.Size(200, 20)
        Me.txtEmpresa.TabIndex = 6
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.Red
        Me.LabelX7.Location = New System.Drawing.Point(6, 183)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(147, 23)
        Me.LabelX7.TabIndex = 14
        Me.LabelX7.Text = "*Empresa de Transporte:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ForeColor = System.Drawing.Color.Red
        Me.LabelX6.Location = New System.Drawing.Point(6, 160)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(147, 23)
        Me.LabelX6.TabIndex = 13
        Me.LabelX6.Text = "*Nacionalidad:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNacionalidad
        '
        Me.txtNacionalidad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNacionalidad.Border.Class = "TextBoxBorder"
        Me.txtNacionalidad.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNacionalidad.ForeColor = System.Drawing.Color.Black
        Me.txtNacionalidad.Location = New System.Drawing.Point(157, 160)
        Me.txtNacionalidad.MaxLength = 20
        Me.txtNacionalidad.Name = "txtNacionalidad"
        Me.txtNacionalidad.Size = New System.Drawing.Size(200, 20)
        Me.txtNacionalidad.TabIndex = 5
        '
        'txtNoIdentificacion
        '
        Me.txtNoIdentificacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoIdentificacion.Border.Class = "TextBoxBorder"
        Me.txtNoIdentificacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoIdentificacion.ForeColor = System.Drawing.Color.Black
        Me.txtNoIdentificacion.Location = New System.Drawing.Point(157, 134)
        Me.txtNoIdentificacion.MaxLength = 20
        Me.txtNoIdentificacion.Name = "txtNoIdentificacion"
        Me.txtNoIdentificacion.Size = New System.Drawing.Size(200, 20)
        Me.txtNoIdentificacion.TabIndex = 4
        Me.txtNoIdentificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.Color.Red
        Me.LabelX5.Location = New System.Drawing.Point(6, 131)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(147, 23)
        Me.LabelX5.TabIndex = 12
        Me.LabelX5.Text = "*Número de Identificación:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNoPasaporte
        '
        Me.txtNoPasaporte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoPasaporte.Border.Class = "TextBoxBorder"
        Me.txtNoPasaporte.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoPasaporte.ForeColor = System.Drawing.Color.Black
        Me.txtNoPasaporte.Location = New System.Drawing.Point(157, 105)
        Me.txtNoPasaporte.MaxLength = 20
        Me.txtNoPasaporte.Name = "txtNoPasaporte"
        Me.txtNoPasaporte.Size = New System.Drawing.Size(200, 20)
        Me.txtNoPasaporte.TabIndex = 3
        Me.txtNoPasaporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Red
        Me.LabelX4.Location = New System.Drawing.Point(19, 102)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(134, 29)
        Me.LabelX4.TabIndex = 11
        Me.LabelX4.Text = "*Número de Pasaporte:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxVia
        '
        Me.cbxVia.DisplayMember = "Text"
        Me.cbxVia.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxVia.FormattingEnabled = True
        Me.cbxVia.ItemHeight = 14
        Me.cbxVia.Items.AddRange(New Object() {Me.aerea, Me.terreste, Me.maritima})
        Me.cbxVia.Location = New System.Drawing.Point(157, 81)
        Me.cbxVia.Name = "cbxVia"
        Me.cbxVia.Size = New System.Drawing.Size(200, 20)
        Me.cbxVia.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxVia.TabIndex = 2
        '
        'aerea
        '
        Me.aerea.Text = "Aérea"
        '
        'terreste
        '
        Me.terreste.Text = "Terrestre"
        '
        'maritima
        '
        Me.maritima.Text = "Marítima"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Red
        Me.LabelX3.Location = New System.Drawing.Point(77, 81)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(75, 23)
        Me.LabelX3.TabIndex = 10
        Me.LabelX3.Text = "*Vía:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Red
        Me.LabelX2.Location = New System.Drawing.Point(6, 52)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(146, 23)
        Me.LabelX2.TabIndex = 9
        Me.LabelX2.Text = "*Tipo de Transito:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxTransito
        '
        Me.cbxTransito.DisplayMember = "Text"
        Me.cbxTransito.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTransito.FormattingEnabled = True
        Me.cbxTransito.ItemHeight = 14
        Me.cbxTransito.Items.AddRange(New Object() {Me.arribo, Me.salida})
        Me.cbxTransito.Location = New System.Drawing.Point(157, 55)
        Me.cbxTransito.Name = "cbxTransito"
        Me.cbxTransito.Size = New System.Drawing.Size(200, 20)
        Me.cbxTransito.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxTransito.TabIndex = 1
        '
        'arribo
        '
        Me.arribo.Text = "Arribo"
        '
        'salida
        '
        Me.salida.Text = "Salida"
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(237, 330)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "&Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancelar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCancelar.Location = New System.Drawing.Point(318, 330)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "&Cancelar"
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.ForeColor = System.Drawing.Color.Red
        Me.LabelX9.Location = New System.Drawing.Point(12, 315)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(300, 21)
        Me.LabelX9.TabIndex = 27
        Me.LabelX9.Text = "*Nota: Los campos con (*) son obligatorios"
        Me.LabelX9.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'frmTurista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(405, 365)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.LabelX9)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmTurista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Turista"
        CType(Me.dtpFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVuelo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtEmpresa As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNacionalidad As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNoIdentificacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNoPasaporte As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxVia As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxTransito As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents aerea As DevComponents.Editors.ComboItem
    Friend WithEvents terreste As DevComponents.Editors.ComboItem
    Friend WithEvents maritima As DevComponents.Editors.ComboItem
    Friend WithEvents arribo As DevComponents.Editors.ComboItem
    Friend WithEvents salida As DevComponents.Editors.ComboItem
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
End Class
