<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDescargaCFDI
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbxInicio = New System.Windows.Forms.GroupBox()
        Me.txtClaveSIEC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnRutaDescarga = New DevComponents.DotNetBar.ButtonX()
        Me.txtRutaDescarga = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtpInicial = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.btnDescargar = New DevComponents.DotNetBar.ButtonX()
        Me.btnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.tmrEstatus = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtpFinal = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.dgvLog = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImagen = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTarea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbxInicio.SuspendLayout()
        CType(Me.dtpInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dtpFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxInicio
        '
        Me.gbxInicio.Controls.Add(Me.txtClaveSIEC)
        Me.gbxInicio.Controls.Add(Me.txtRFC)
        Me.gbxInicio.Controls.Add(Me.LabelX2)
        Me.gbxInicio.Controls.Add(Me.LabelX1)
        Me.gbxInicio.Location = New System.Drawing.Point(12, 12)
        Me.gbxInicio.Name = "gbxInicio"
        Me.gbxInicio.Size = New System.Drawing.Size(280, 65)
        Me.gbxInicio.TabIndex = 0
        Me.gbxInicio.TabStop = False
        Me.gbxInicio.Text = " Inicio de sesión "
        '
        'txtClaveSIEC
        '
        '
        '
        '
        Me.txtClaveSIEC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtClaveSIEC.Border.Class = "TextBoxBorder"
        Me.txtClaveSIEC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtClaveSIEC.ForeColor = System.Drawing.Color.Black
        Me.txtClaveSIEC.Location = New System.Drawing.Point(136, 34)
        Me.txtClaveSIEC.Name = "txtClaveSIEC"
        Me.txtClaveSIEC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtClaveSIEC.Size = New System.Drawing.Size(138, 20)
        Me.txtClaveSIEC.TabIndex = 3
        '
        'txtRFC
        '
        '
        '
        '
        Me.txtRFC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFC.ForeColor = System.Drawing.Color.Black
        Me.txtRFC.Location = New System.Drawing.Point(6, 34)
        Me.txtRFC.MaxLength = 13
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(124, 20)
        Me.txtRFC.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(136, 17)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(68, 15)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Clave SIEC: "
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(6, 17)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(34, 15)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "RFC: "
        '
        'btnRutaDescarga
        '
        Me.btnRutaDescarga.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRutaDescarga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRutaDescarga.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnRutaDescarga.Image = Global.My.Resources.Resources.folder
        Me.btnRutaDescarga.Location = New System.Drawing.Point(509, 16)
        Me.btnRutaDescarga.Name = "btnRutaDescarga"
        Me.btnRutaDescarga.Size = New System.Drawing.Size(35, 23)
        Me.btnRutaDescarga.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnRutaDescarga.TabIndex = 1
        '
        'txtRutaDescarga
        '
        Me.txtRutaDescarga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtRutaDescarga.Border.Class = "TextBoxBorder"
        Me.txtRutaDescarga.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRutaDescarga.Location = New System.Drawing.Point(6, 19)
        Me.txtRutaDescarga.Name = "txtRutaDescarga"
        Me.txtRutaDescarga.ReadOnly = True
        Me.txtRutaDescarga.Size = New System.Drawing.Size(497, 20)
        Me.txtRutaDescarga.TabIndex = 0
        '
        'dtpInicial
        '
        '
        '
        '
        Me.dtpInicial.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpInicial.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpInicial.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpInicial.ButtonDropDown.Visible = True
        Me.dtpInicial.IsPopupCalendarOpen = False
        Me.dtpInicial.Location = New System.Drawing.Point(6, 34)
        '
        '
        '
        Me.dtpInicial.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpInicial.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpInicial.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpInicial.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpInicial.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackColor
        Me.dtpInicial.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpInicial.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpInicial.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpInicial.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpInicial.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpInicial.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpInicial.MonthCalendar.DisplayMonth = New Date(2015, 11, 1, 0, 0, 0, 0)
        Me.dtpInicial.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpInicial.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpInicial.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpInicial.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpInicial.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpInicial.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpInicial.MonthCalendar.TodayButtonVisible = True
        Me.dtpInicial.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpInicial.Name = "dtpInicial"
        Me.dtpInicial.Size = New System.Drawing.Size(110, 20)
        Me.dtpInicial.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.dtpInicial.TabIndex = 1
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(6, 19)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(50, 15)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "Dia inicial"
        '
        'btnDescargar
        '
        Me.btnDescargar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDescargar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDescargar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnDescargar.Image = Global.My.Resources.Resources.download
        Me.btnDescargar.Location = New System.Drawing.Point(396, 381)
        Me.btnDescargar.Name = "btnDescargar"
        Me.btnDescargar.Size = New System.Drawing.Size(80, 30)
        Me.btnDescargar.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnDescargar.TabIndex = 4
        Me.btnDescargar.Text = "&Descargar"
        '
        'btnSalir
        '
        Me.btnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnSalir.Image = Global.My.Resources.Resources.door_out
        Me.btnSalir.Location = New System.Drawing.Point(482, 381)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(80, 30)
        Me.btnSalir.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnSalir.TabIndex = 5
        Me.btnSalir.Text = "&Salir"
        '
        'tmrEstatus
        '
        Me.tmrEstatus.Interval = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnRutaDescarga)
        Me.GroupBox1.Controls.Add(Me.txtRutaDescarga)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(550, 50)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Ruta de descarga "
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dtpFinal)
        Me.GroupBox2.Controls.Add(Me.LabelX4)
        Me.GroupBox2.Controls.Add(Me.LabelX3)
        Me.GroupBox2.Controls.Add(Me.dtpInicial)
        Me.GroupBox2.Location = New System.Drawing.Point(298, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(264, 65)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Intervalo "
        '
        'dtpFinal
        '
        '
        '
        '
        Me.dtpFinal.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpFinal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFinal.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpFinal.ButtonDropDown.Visible = True
        Me.dtpFinal.IsPopupCalendarOpen = False
        Me.dtpFinal.Location = New System.Drawing.Point(122, 34)
        '
        '
        '
        Me.dtpFinal.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFinal.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFinal.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpFinal.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpFinal.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackColor
        Me.dtpFinal.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFinal.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpFinal.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpFinal.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpFinal.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpFinal.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFinal.MonthCalendar.DisplayMonth = New Date(2015, 11, 1, 0, 0, 0, 0)
        Me.dtpFinal.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dtpFinal.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dtpFinal.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpFinal.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpFinal.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpFinal.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpFinal.MonthCalendar.TodayButtonVisible = True
        Me.dtpFinal.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dtpFinal.Name = "dtpFinal"
        Me.dtpFinal.Size = New System.Drawing.Size(110, 20)
        Me.dtpFinal.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.dtpFinal.TabIndex = 3
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(122, 13)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(75, 23)
        Me.LabelX4.TabIndex = 2
        Me.LabelX4.Text = "Dia final"
        '
        'dgvLog
        '
        Me.dgvLog.AllowUserToAddRows = False
        Me.dgvLog.AllowUserToDeleteRows = False
        Me.dgvLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colImagen, Me.colFecha, Me.colTarea})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLog.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLog.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvLog.Location = New System.Drawing.Point(12, 149)
        Me.dgvLog.Name = "dgvLog"
        Me.dgvLog.ReadOnly = True
        Me.dgvLog.RowHeadersWidth = 21
        Me.dgvLog.Size = New System.Drawing.Size(550, 226)
        Me.dgvLog.TabIndex = 6
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colID.Visible = False
        '
        'colImagen
        '
        Me.colImagen.HeaderText = ""
        Me.colImagen.Name = "colImagen"
        Me.colImagen.ReadOnly = True
        Me.colImagen.Width = 30
        '
        'colFecha
        '
        Me.colFecha.DataPropertyName = "Fecha"
        Me.colFecha.HeaderText = "Hora"
        Me.colFecha.Name = "colFecha"
        Me.colFecha.ReadOnly = True
        Me.colFecha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFecha.Width = 90
        '
        'colTarea
        '
        Me.colTarea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTarea.DataPropertyName = "Descripcion"
        Me.colTarea.HeaderText = "Tarea"
        Me.colTarea.Name = "colTarea"
        Me.colTarea.ReadOnly = True
        Me.colTarea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'frmDownloadCFDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 423)
        Me.Controls.Add(Me.dgvLog)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnDescargar)
        Me.Controls.Add(Me.gbxInicio)
        Me.Name = "frmDownloadCFDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descarga de CFDI"
        Me.gbxInicio.ResumeLayout(False)
        Me.gbxInicio.PerformLayout()
        CType(Me.dtpInicial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dtpFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxInicio As System.Windows.Forms.GroupBox
    Friend WithEvents txtClaveSIEC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnDescargar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtpInicial As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRutaDescarga As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnRutaDescarga As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tmrEstatus As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFinal As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvLog As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImagen As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTarea As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
