Namespace MetroBill
Partial Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportacionBDControl))
        Me.txtBaseDatos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.log = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.proceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12Operacion = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13OperacionTotal = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.ProgressBarX2 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.btnAbrirBaseDatos = New DevComponents.DotNetBar.ButtonX()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelXTipoProductos = New DevComponents.DotNetBar.LabelX()
        Me.LabelXSeries = New DevComponents.DotNetBar.LabelX()
        Me.LabelXRegimenesEmpresa = New DevComponents.DotNetBar.LabelX()
        Me.LabelXSMTP = New DevComponents.DotNetBar.LabelX()
        Me.LabelXRegimenes = New DevComponents.DotNetBar.LabelX()
        Me.LabelXEmpresas = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16Folios = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15Clientes = New DevComponents.DotNetBar.LabelX()
        Me.LabelXUsuarios = New DevComponents.DotNetBar.LabelX()
        Me.LabelXTipoUsuarios = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12Productos = New DevComponents.DotNetBar.LabelX()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbRegimen = New DevComponents.DotNetBar.LabelX()
        Me.lbTipoProd = New DevComponents.DotNetBar.LabelX()
        Me.lbCliente = New DevComponents.DotNetBar.LabelX()
        Me.lbRegimenEmpre = New DevComponents.DotNetBar.LabelX()
        Me.lbEmpresa = New DevComponents.DotNetBar.LabelX()
        Me.lbFactura = New DevComponents.DotNetBar.LabelX()
        Me.lbSmtp = New DevComponents.DotNetBar.LabelX()
        Me.lbUsuario = New DevComponents.DotNetBar.LabelX()
        Me.lbProducto = New DevComponents.DotNetBar.LabelX()
        Me.lbSerie = New DevComponents.DotNetBar.LabelX()
        Me.lbTipoUsuario = New DevComponents.DotNetBar.LabelX()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.botonVerResultados = New DevComponents.DotNetBar.ButtonX()
        Me.btnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.btnImportar = New DevComponents.DotNetBar.ButtonX()
        CType(Me.log, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBaseDatos
        '
        Me.txtBaseDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaseDatos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtBaseDatos.Border.Class = "TextBoxBorder"
        Me.txtBaseDatos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBaseDatos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseDatos.ForeColor = System.Drawing.Color.Black
        Me.txtBaseDatos.Location = New System.Drawing.Point(159, 42)
        Me.txtBaseDatos.Name = "txtBaseDatos"
        Me.txtBaseDatos.ReadOnly = True
        Me.txtBaseDatos.Size = New System.Drawing.Size(399, 22)
        Me.txtBaseDatos.TabIndex = 2
        '
        'LabelX25
        '
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX25.Location = New System.Drawing.Point(16, 39)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(137, 23)
        Me.LabelX25.TabIndex = 1
        Me.LabelX25.Text = "Base de datos a importar:"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'log
        '
        Me.log.AllowUserToAddRows = False
        Me.log.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.log.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.log.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.log.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.log.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.no, Me.proceso, Me.estatus, Me.fecha})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.log.DefaultCellStyle = DataGridViewCellStyle5
        Me.log.EnableHeadersVisualStyles = False
        Me.log.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.log.Location = New System.Drawing.Point(261, 22)
        Me.log.MultiSelect = False
        Me.log.Name = "log"
        Me.log.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.log.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.log.RowHeadersVisible = False
        Me.log.RowTemplate.Height = 24
        Me.log.Size = New System.Drawing.Size(293, 225)
        Me.log.TabIndex = 2
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column1.HeaderText = "      "
        Me.Column1.Image = CType(resources.GetObject("Column1.Image"), System.Drawing.Image)
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 31
        '
        'no
        '
        Me.no.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        Me.no.Visible = False
        '
        'proceso
        '
        Me.proceso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.proceso.HeaderText = "Proceso"
        Me.proceso.Name = "proceso"
        Me.proceso.ReadOnly = True
        '
        'estatus
        '
        Me.estatus.HeaderText = "Estatus"
        Me.estatus.Name = "estatus"
        Me.estatus.ReadOnly = True
        Me.estatus.Visible = False
        '
        'fecha
        '
        Me.fecha.HeaderText = "Fecha - Hora"
        Me.fecha.Name = "fecha"
        Me.fecha.ReadOnly = True
        Me.fecha.Visible = False
        '
        'LabelX14
        '
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.Location = New System.Drawing.Point(14, 3)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(116, 37)
        Me.LabelX14.TabIndex = 0
        Me.LabelX14.Text = "Importación"
        '
        'LabelX12Operacion
        '
        Me.LabelX12Operacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX12Operacion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12Operacion.Location = New System.Drawing.Point(99, 12)
        Me.LabelX12Operacion.Name = "LabelX12Operacion"
        Me.LabelX12Operacion.Size = New System.Drawing.Size(455, 16)
        Me.LabelX12Operacion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.LabelX12Operacion.TabIndex = 1
        Me.LabelX12Operacion.Text = "Operación"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(6, 32)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(84, 15)
        Me.LabelX10.TabIndex = 0
        Me.LabelX10.Text = "Progreso Actual:"
        '
        'LabelX13OperacionTotal
        '
        Me.LabelX13OperacionTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX13OperacionTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13OperacionTotal.Location = New System.Drawing.Point(98, 58)
        Me.LabelX13OperacionTotal.Name = "LabelX13OperacionTotal"
        Me.LabelX13OperacionTotal.Size = New System.Drawing.Size(456, 15)
        Me.LabelX13OperacionTotal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.LabelX13OperacionTotal.TabIndex = 4
        Me.LabelX13OperacionTotal.Text = "Operación"
        '
        'LabelX11
        '
        Me.LabelX11.AutoSize = True
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(12, 74)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(78, 15)
        Me.LabelX11.TabIndex = 3
        Me.LabelX11.Text = "Progreso Total:"
        '
        'ProgressBarX2
        '
        Me.ProgressBarX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.ProgressBarX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX2.Location = New System.Drawing.Point(96, 74)
        Me.ProgressBarX2.Maximum = 12
        Me.ProgressBarX2.Name = "ProgressBarX2"
        Me.ProgressBarX2.Size = New System.Drawing.Size(458, 23)
        Me.ProgressBarX2.TabIndex = 5
        Me.ProgressBarX2.Text = "ProgressBarX2"
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.Location = New System.Drawing.Point(96, 29)
        Me.ProgressBarX1.Maximum = 2
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.Size = New System.Drawing.Size(458, 23)
        Me.ProgressBarX1.TabIndex = 2
        Me.ProgressBarX1.Text = "ProgressBarX1"
        '
        'btnAbrirBaseDatos
        '
        Me.btnAbrirBaseDatos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAbrirBaseDatos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbrirBaseDatos.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAbrirBaseDatos.Location = New System.Drawing.Point(564, 42)
        Me.btnAbrirBaseDatos.Name = "btnAbrirBaseDatos"
        Me.btnAbrirBaseDatos.Size = New System.Drawing.Size(31, 23)
        Me.btnAbrirBaseDatos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAbrirBaseDatos.TabIndex = 3
        Me.btnAbrirBaseDatos.Text = "..."
        '
        'Timer1
        '
        '
        'LabelX12
        '
        Me.LabelX12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX12.AutoSize = True
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.ForeColor = System.Drawing.Color.Black
        Me.LabelX12.Location = New System.Drawing.Point(504, 288)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(58, 15)
        Me.LabelX12.TabIndex = 23
        Me.LabelX12.Text = "Importando"
        Me.LabelX12.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.LabelX12)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.log)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(571, 321)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(243, 296)
        Me.TableLayoutPanel1.TabIndex = 99
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXTipoProductos)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXSeries)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXRegimenesEmpresa)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXSMTP)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXRegimenes)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXEmpresas)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelX16Folios)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelX15Clientes)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXUsuarios)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelXTipoUsuarios)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelX12Productos)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(34, 290)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'LabelXTipoProductos
        '
        Me.LabelXTipoProductos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXTipoProductos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXTipoProductos.Image = CType(resources.GetObject("LabelXTipoProductos.Image"), System.Drawing.Image)
        Me.LabelXTipoProductos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXTipoProductos.Location = New System.Drawing.Point(3, 3)
        Me.LabelXTipoProductos.Name = "LabelXTipoProductos"
        Me.LabelXTipoProductos.Size = New System.Drawing.Size(26, 20)
        Me.LabelXTipoProductos.TabIndex = 0
        Me.LabelXTipoProductos.Visible = False
        '
        'LabelXSeries
        '
        Me.LabelXSeries.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXSeries.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXSeries.Image = CType(resources.GetObject("LabelXSeries.Image"), System.Drawing.Image)
        Me.LabelXSeries.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXSeries.Location = New System.Drawing.Point(3, 29)
        Me.LabelXSeries.Name = "LabelXSeries"
        Me.LabelXSeries.Size = New System.Drawing.Size(26, 20)
        Me.LabelXSeries.TabIndex = 7
        Me.LabelXSeries.Visible = False
        '
        'LabelXRegimenesEmpresa
        '
        Me.LabelXRegimenesEmpresa.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXRegimenesEmpresa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXRegimenesEmpresa.Image = CType(resources.GetObject("LabelXRegimenesEmpresa.Image"), System.Drawing.Image)
        Me.LabelXRegimenesEmpresa.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXRegimenesEmpresa.Location = New System.Drawing.Point(3, 55)
        Me.LabelXRegimenesEmpresa.Name = "LabelXRegimenesEmpresa"
        Me.LabelXRegimenesEmpresa.Size = New System.Drawing.Size(26, 20)
        Me.LabelXRegimenesEmpresa.TabIndex = 11
        Me.LabelXRegimenesEmpresa.Visible = False
        '
        'LabelXSMTP
        '
        Me.LabelXSMTP.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXSMTP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXSMTP.Image = CType(resources.GetObject("LabelXSMTP.Image"), System.Drawing.Image)
        Me.LabelXSMTP.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXSMTP.Location = New System.Drawing.Point(3, 81)
        Me.LabelXSMTP.Name = "LabelXSMTP"
        Me.LabelXSMTP.Size = New System.Drawing.Size(26, 20)
        Me.LabelXSMTP.TabIndex = 9
        Me.LabelXSMTP.Visible = False
        '
        'LabelXRegimenes
        '
        Me.LabelXRegimenes.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXRegimenes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXRegimenes.Image = CType(resources.GetObject("LabelXRegimenes.Image"), System.Drawing.Image)
        Me.LabelXRegimenes.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXRegimenes.Location = New System.Drawing.Point(3, 107)
        Me.LabelXRegimenes.Name = "LabelXRegimenes"
        Me.LabelXRegimenes.Size = New System.Drawing.Size(26, 20)
        Me.LabelXRegimenes.TabIndex = 3
        Me.LabelXRegimenes.Visible = False
        '
        'LabelXEmpresas
        '
        Me.LabelXEmpresas.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXEmpresas.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXEmpresas.Image = CType(resources.GetObject("LabelXEmpresas.Image"), System.Drawing.Image)
        Me.LabelXEmpresas.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXEmpresas.Location = New System.Drawing.Point(3, 133)
        Me.LabelXEmpresas.Name = "LabelXEmpresas"
        Me.LabelXEmpresas.Size = New System.Drawing.Size(26, 20)
        Me.LabelXEmpresas.TabIndex = 5
        Me.LabelXEmpresas.Visible = False
        '
        'LabelX16Folios
        '
        Me.LabelX16Folios.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX16Folios.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16Folios.Image = CType(resources.GetObject("LabelX16Folios.Image"), System.Drawing.Image)
        Me.LabelX16Folios.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelX16Folios.Location = New System.Drawing.Point(3, 159)
        Me.LabelX16Folios.Name = "LabelX16Folios"
        Me.LabelX16Folios.Size = New System.Drawing.Size(26, 20)
        Me.LabelX16Folios.TabIndex = 21
        Me.LabelX16Folios.Visible = False
        '
        'LabelX15Clientes
        '
        Me.LabelX15Clientes.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15Clientes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15Clientes.Image = CType(resources.GetObject("LabelX15Clientes.Image"), System.Drawing.Image)
        Me.LabelX15Clientes.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelX15Clientes.Location = New System.Drawing.Point(3, 185)
        Me.LabelX15Clientes.Name = "LabelX15Clientes"
        Me.LabelX15Clientes.Size = New System.Drawing.Size(26, 20)
        Me.LabelX15Clientes.TabIndex = 19
        Me.LabelX15Clientes.Visible = False
        '
        'LabelXUsuarios
        '
        Me.LabelXUsuarios.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXUsuarios.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXUsuarios.Image = CType(resources.GetObject("LabelXUsuarios.Image"), System.Drawing.Image)
        Me.LabelXUsuarios.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXUsuarios.Location = New System.Drawing.Point(3, 211)
        Me.LabelXUsuarios.Name = "LabelXUsuarios"
        Me.LabelXUsuarios.Size = New System.Drawing.Size(26, 20)
        Me.LabelXUsuarios.TabIndex = 15
        Me.LabelXUsuarios.Visible = False
        '
        'LabelXTipoUsuarios
        '
        Me.LabelXTipoUsuarios.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXTipoUsuarios.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXTipoUsuarios.Image = CType(resources.GetObject("LabelXTipoUsuarios.Image"), System.Drawing.Image)
        Me.LabelXTipoUsuarios.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelXTipoUsuarios.Location = New System.Drawing.Point(3, 237)
        Me.LabelXTipoUsuarios.Name = "LabelXTipoUsuarios"
        Me.LabelXTipoUsuarios.Size = New System.Drawing.Size(26, 20)
        Me.LabelXTipoUsuarios.TabIndex = 13
        Me.LabelXTipoUsuarios.Visible = False
        '
        'LabelX12Productos
        '
        Me.LabelX12Productos.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12Productos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12Productos.Image = CType(resources.GetObject("LabelX12Productos.Image"), System.Drawing.Image)
        Me.LabelX12Productos.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.LabelX12Productos.Location = New System.Drawing.Point(3, 263)
        Me.LabelX12Productos.Name = "LabelX12Productos"
        Me.LabelX12Productos.Size = New System.Drawing.Size(26, 20)
        Me.LabelX12Productos.TabIndex = 17
        Me.LabelX12Productos.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.lbRegimen)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbTipoProd)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbCliente)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbRegimenEmpre)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbEmpresa)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbFactura)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbSmtp)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbUsuario)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbProducto)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbSerie)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbTipoUsuario)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(43, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(200, 290)
        Me.FlowLayoutPanel2.TabIndex = 1
        '
        'lbRegimen
        '
        Me.lbRegimen.AutoSize = True
        Me.lbRegimen.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbRegimen.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbRegimen.Image = CType(resources.GetObject("lbRegimen.Image"), System.Drawing.Image)
        Me.lbRegimen.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbRegimen.Location = New System.Drawing.Point(3, 3)
        Me.lbRegimen.Name = "lbRegimen"
        Me.lbRegimen.Size = New System.Drawing.Size(145, 20)
        Me.lbRegimen.TabIndex = 12
        Me.lbRegimen.Text = "Regímenes de empresas"
        '
        'lbTipoProd
        '
        Me.lbTipoProd.AutoSize = True
        Me.lbTipoProd.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbTipoProd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbTipoProd.Image = CType(resources.GetObject("lbTipoProd.Image"), System.Drawing.Image)
        Me.lbTipoProd.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbTipoProd.Location = New System.Drawing.Point(3, 29)
        Me.lbTipoProd.Name = "lbTipoProd"
        Me.lbTipoProd.Size = New System.Drawing.Size(116, 20)
        Me.lbTipoProd.TabIndex = 1
        Me.lbTipoProd.Text = "Tipos de productos"
        '
        'lbCliente
        '
        Me.lbCliente.AutoSize = True
        Me.lbCliente.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbCliente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbCliente.Image = CType(resources.GetObject("lbCliente.Image"), System.Drawing.Image)
        Me.lbCliente.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbCliente.Location = New System.Drawing.Point(3, 55)
        Me.lbCliente.Name = "lbCliente"
        Me.lbCliente.Size = New System.Drawing.Size(62, 20)
        Me.lbCliente.TabIndex = 20
        Me.lbCliente.Text = "Clientes"
        '
        'lbRegimenEmpre
        '
        Me.lbRegimenEmpre.AutoSize = True
        Me.lbRegimenEmpre.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbRegimenEmpre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbRegimenEmpre.Image = CType(resources.GetObject("lbRegimenEmpre.Image"), System.Drawing.Image)
        Me.lbRegimenEmpre.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbRegimenEmpre.Location = New System.Drawing.Point(3, 81)
        Me.lbRegimenEmpre.Name = "lbRegimenEmpre"
        Me.lbRegimenEmpre.Size = New System.Drawing.Size(118, 20)
        Me.lbRegimenEmpre.TabIndex = 4
        Me.lbRegimenEmpre.Text = "Regímenes fiscales"
        '
        'lbEmpresa
        '
        Me.lbEmpresa.AutoSize = True
        Me.lbEmpresa.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbEmpresa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbEmpresa.Image = CType(resources.GetObject("lbEmpresa.Image"), System.Drawing.Image)
        Me.lbEmpresa.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbEmpresa.Location = New System.Drawing.Point(3, 107)
        Me.lbEmpresa.Name = "lbEmpresa"
        Me.lbEmpresa.Size = New System.Drawing.Size(72, 20)
        Me.lbEmpresa.TabIndex = 6
        Me.lbEmpresa.Text = "Empresas"
        '
        'lbFactura
        '
        Me.lbFactura.AutoSize = True
        Me.lbFactura.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbFactura.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbFactura.Image = CType(resources.GetObject("lbFactura.Image"), System.Drawing.Image)
        Me.lbFactura.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbFactura.Location = New System.Drawing.Point(3, 133)
        Me.lbFactura.Name = "lbFactura"
        Me.lbFactura.Size = New System.Drawing.Size(65, 20)
        Me.lbFactura.TabIndex = 22
        Me.lbFactura.Text = "Facturas"
        '
        'lbSmtp
        '
        Me.lbSmtp.AutoSize = True
        Me.lbSmtp.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbSmtp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbSmtp.Image = CType(resources.GetObject("lbSmtp.Image"), System.Drawing.Image)
        Me.lbSmtp.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbSmtp.Location = New System.Drawing.Point(3, 159)
        Me.lbSmtp.Name = "lbSmtp"
        Me.lbSmtp.Size = New System.Drawing.Size(53, 20)
        Me.lbSmtp.TabIndex = 10
        Me.lbSmtp.Text = "SMTP"
        '
        'lbUsuario
        '
        Me.lbUsuario.AutoSize = True
        Me.lbUsuario.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbUsuario.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbUsuario.Image = CType(resources.GetObject("lbUsuario.Image"), System.Drawing.Image)
        Me.lbUsuario.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbUsuario.Location = New System.Drawing.Point(3, 185)
        Me.lbUsuario.Name = "lbUsuario"
        Me.lbUsuario.Size = New System.Drawing.Size(66, 20)
        Me.lbUsuario.TabIndex = 16
        Me.lbUsuario.Text = "Usuarios"
        '
        'lbProducto
        '
        Me.lbProducto.AutoSize = True
        Me.lbProducto.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbProducto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbProducto.Image = CType(resources.GetObject("lbProducto.Image"), System.Drawing.Image)
        Me.lbProducto.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbProducto.Location = New System.Drawing.Point(3, 211)
        Me.lbProducto.Name = "lbProducto"
        Me.lbProducto.Size = New System.Drawing.Size(72, 20)
        Me.lbProducto.TabIndex = 18
        Me.lbProducto.Text = "Productos"
        '
        'lbSerie
        '
        Me.lbSerie.AutoSize = True
        Me.lbSerie.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbSerie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbSerie.Image = CType(resources.GetObject("lbSerie.Image"), System.Drawing.Image)
        Me.lbSerie.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbSerie.Location = New System.Drawing.Point(3, 237)
        Me.lbSerie.Name = "lbSerie"
        Me.lbSerie.Size = New System.Drawing.Size(54, 20)
        Me.lbSerie.TabIndex = 8
        Me.lbSerie.Text = "Series"
        '
        'lbTipoUsuario
        '
        Me.lbTipoUsuario.AutoSize = True
        Me.lbTipoUsuario.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbTipoUsuario.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbTipoUsuario.Image = CType(resources.GetObject("lbTipoUsuario.Image"), System.Drawing.Image)
        Me.lbTipoUsuario.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.lbTipoUsuario.Location = New System.Drawing.Point(3, 263)
        Me.lbTipoUsuario.Name = "lbTipoUsuario"
        Me.lbTipoUsuario.Size = New System.Drawing.Size(109, 20)
        Me.lbTipoUsuario.TabIndex = 14
        Me.lbTipoUsuario.Text = "Tipos de usuarios"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(522, 250)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 98
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LabelX10)
        Me.GroupBox2.Controls.Add(Me.ProgressBarX1)
        Me.GroupBox2.Controls.Add(Me.ProgressBarX2)
        Me.GroupBox2.Controls.Add(Me.LabelX11)
        Me.GroupBox2.Controls.Add(Me.LabelX13OperacionTotal)
        Me.GroupBox2.Controls.Add(Me.LabelX12Operacion)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 398)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(571, 112)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn1.HeaderText = "      "
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        '
        'botonVerResultados
        '
        Me.botonVerResultados.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.botonVerResultados.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.botonVerResultados.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.botonVerResultados.Image = CType(resources.GetObject("botonVerResultados.Image"), System.Drawing.Image)
        Me.botonVerResultados.Location = New System.Drawing.Point(251, 518)
        Me.botonVerResultados.Name = "botonVerResultados"
        Me.botonVerResultados.Size = New System.Drawing.Size(110, 25)
        Me.botonVerResultados.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.botonVerResultados.TabIndex = 6
        Me.botonVerResultados.Text = "Ver resultados"
        Me.botonVerResultados.Visible = False
        '
        'btnSalir
        '
        Me.btnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(484, 518)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(110, 25)
        Me.btnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSalir.TabIndex = 8
        Me.btnSalir.Text = "Salir"
        '
        'btnImportar
        '
        Me.btnImportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnImportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnImportar.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.btnImportar.Location = New System.Drawing.Point(368, 518)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(110, 25)
        Me.btnImportar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnImportar.TabIndex = 7
        Me.btnImportar.Text = "Importar"
        '
        'ImportacionBDControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAbrirBaseDatos)
        Me.Controls.Add(Me.botonVerResultados)
        Me.Controls.Add(Me.txtBaseDatos)
        Me.Controls.Add(Me.LabelX25)
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnImportar)
        Me.MinimumSize = New System.Drawing.Size(611, 551)
        Me.Name = "ImportBDControl"
        Me.Size = New System.Drawing.Size(611, 551)
        CType(Me.log, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
