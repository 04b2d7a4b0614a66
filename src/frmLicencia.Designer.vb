<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicencia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicencia))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.dgvMultiRFC = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RFC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contrasena = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.libComplementos = New System.Windows.Forms.ListBox()
        Me.txtHasta = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtDesde = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.lblMultiRFC = New DevComponents.DotNetBar.LabelX()
        Me.lblcomplementos = New DevComponents.DotNetBar.LabelX()
        Me.txtNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtProducto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblProducto = New DevComponents.DotNetBar.LabelX()
        Me.txtVersion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnLicencia = New DevComponents.DotNetBar.ButtonX()
        Me.txtLicencia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.btnAccesar = New DevComponents.DotNetBar.ButtonX()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMultiRFC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureBox1
        '
        Me.pictureBox1.BackColor = System.Drawing.Color.White
        Me.pictureBox1.BackgroundImage = CType(resources.GetObject("pictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.pictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pictureBox1.ForeColor = System.Drawing.Color.Black
        Me.pictureBox1.Location = New System.Drawing.Point(12, 68)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(109, 96)
        Me.pictureBox1.TabIndex = 180
        Me.pictureBox1.TabStop = False
        '
        'dgvMultiRFC
        '
        Me.dgvMultiRFC.AllowUserToAddRows = False
        Me.dgvMultiRFC.AllowUserToDeleteRows = False
        Me.dgvMultiRFC.AllowUserToResizeColumns = False
        Me.dgvMultiRFC.AllowUserToResizeRows = False
        Me.dgvMultiRFC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMultiRFC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMultiRFC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMultiRFC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sucursal, Me.RFC, Me.Nombre, Me.usuario, Me.contrasena})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMultiRFC.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvMultiRFC.EnableHeadersVisualStyles = False
        Me.dgvMultiRFC.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvMultiRFC.Location = New System.Drawing.Point(167, 244)
        Me.dgvMultiRFC.Name = "dgvMultiRFC"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMultiRFC.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvMultiRFC.RowHeadersVisible = False
        Me.dgvMultiRFC.Size = New System.Drawing.Size(409, 13)
        Me.dgvMultiRFC.TabIndex = 203
        Me.dgvMultiRFC.Visible = False
        '
        'Sucursal
        '
        Me.Sucursal.DataPropertyName = "sucursal"
        Me.Sucursal.HeaderText = "N"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.Width = 20
        '
        'RFC
        '
        Me.RFC.DataPropertyName = "rfc"
        Me.RFC.HeaderText = "RFC"
        Me.RFC.Name = "RFC"
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "nombre"
        Me.Nombre.HeaderText = "Razón social"
        Me.Nombre.Name = "Nombre"
        '
        'usuario
        '
        Me.usuario.DataPropertyName = "usuario"
        Me.usuario.HeaderText = "usuario"
        Me.usuario.Name = "usuario"
        Me.usuario.Visible = False
        '
        'contrasena
        '
        Me.contrasena.DataPropertyName = "contrasena"
        Me.contrasena.HeaderText = "contraseña"
        Me.contrasena.Name = "contrasena"
        Me.contrasena.Visible = False
        '
        'libComplementos
        '
        Me.libComplementos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.libComplementos.FormattingEnabled = True
        Me.libComplementos.Location = New System.Drawing.Point(167, 195)
        Me.libComplementos.Name = "libComplementos"
        Me.libComplementos.Size = New System.Drawing.Size(409, 43)
        Me.libComplementos.TabIndex = 202
        Me.libComplementos.Visible = False
        '
        'txtHasta
        '
        Me.txtHasta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHasta.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtHasta.Border.Class = "TextBoxBorder"
        Me.txtHasta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHasta.Location = New System.Drawing.Point(336, 166)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.ReadOnly = True
        Me.txtHasta.Size = New System.Drawing.Size(238, 20)
        Me.txtHasta.TabIndex = 197
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(281, 166)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(49, 23)
        Me.LabelX6.TabIndex = 196
        Me.LabelX6.Text = "hasta:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDesde
        '
        Me.txtDesde.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtDesde.Border.Class = "TextBoxBorder"
        Me.txtDesde.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDesde.Location = New System.Drawing.Point(167, 166)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.ReadOnly = True
        Me.txtDesde.Size = New System.Drawing.Size(108, 20)
        Me.txtDesde.TabIndex = 195
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(76, 166)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(88, 23)
        Me.LabelX4.TabIndex = 194
        Me.LabelX4.Text = "Vigencia desde:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblMultiRFC
        '
        Me.lblMultiRFC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMultiRFC.Location = New System.Drawing.Point(78, 238)
        Me.lblMultiRFC.Name = "lblMultiRFC"
        Me.lblMultiRFC.Size = New System.Drawing.Size(86, 23)
        Me.lblMultiRFC.TabIndex = 187
        Me.lblMultiRFC.Text = "Multi RFC:"
        Me.lblMultiRFC.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblMultiRFC.Visible = False
        '
        'lblcomplementos
        '
        Me.lblcomplementos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblcomplementos.Location = New System.Drawing.Point(78, 195)
        Me.lblcomplementos.Name = "lblcomplementos"
        Me.lblcomplementos.Size = New System.Drawing.Size(86, 23)
        Me.lblcomplementos.TabIndex = 186
        Me.lblcomplementos.Text = "Complementos:"
        Me.lblcomplementos.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblcomplementos.Visible = False
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtNombre.Border.Class = "TextBoxBorder"
        Me.txtNombre.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNombre.Location = New System.Drawing.Point(167, 110)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(407, 20)
        Me.txtNombre.TabIndex = 189
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(109, 109)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(55, 23)
        Me.LabelX3.TabIndex = 188
        Me.LabelX3.Text = "Nombre:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtProducto
        '
        Me.txtProducto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProducto.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtProducto.Border.Class = "TextBoxBorder"
        Me.txtProducto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProducto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtProducto.Location = New System.Drawing.Point(336, 138)
        Me.txtProducto.Name = "txtProducto"
        Me.txtProducto.ReadOnly = True
        Me.txtProducto.Size = New System.Drawing.Size(238, 20)
        Me.txtProducto.TabIndex = 192
        '
        'lblProducto
        '
        Me.lblProducto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblProducto.Location = New System.Drawing.Point(281, 138)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(49, 23)
        Me.lblProducto.TabIndex = 191
        Me.lblProducto.Text = "Producto:"
        Me.lblProducto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtVersion
        '
        Me.txtVersion.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtVersion.Border.Class = "TextBoxBorder"
        Me.txtVersion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVersion.Location = New System.Drawing.Point(167, 138)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.Size = New System.Drawing.Size(108, 20)
        Me.txtVersion.TabIndex = 193
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(109, 135)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(55, 23)
        Me.LabelX2.TabIndex = 190
        Me.LabelX2.Text = "Versión:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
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
        Me.txtRFC.Location = New System.Drawing.Point(167, 84)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.ReadOnly = True
        Me.txtRFC.Size = New System.Drawing.Size(108, 20)
        Me.txtRFC.TabIndex = 185
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(109, 84)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(55, 23)
        Me.LabelX1.TabIndex = 184
        Me.LabelX1.Text = "RFC:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnLicencia
        '
        Me.btnLicencia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLicencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLicencia.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnLicencia.Image = Global.My.Resources.Resources.folder1
        Me.btnLicencia.Location = New System.Drawing.Point(518, 65)
        Me.btnLicencia.Name = "btnLicencia"
        Me.btnLicencia.Size = New System.Drawing.Size(56, 39)
        Me.btnLicencia.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLicencia.TabIndex = 200
        '
        'txtLicencia
        '
        Me.txtLicencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicencia.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtLicencia.Border.Class = "TextBoxBorder"
        Me.txtLicencia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLicencia.Location = New System.Drawing.Point(67, 39)
        Me.txtLicencia.Name = "txtLicencia"
        Me.txtLicencia.ReadOnly = True
        Me.txtLicencia.Size = New System.Drawing.Size(507, 20)
        Me.txtLicencia.TabIndex = 199
        '
        'LabelX28
        '
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Location = New System.Drawing.Point(12, 39)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(49, 23)
        Me.LabelX28.TabIndex = 198
        Me.LabelX28.Text = "Archivo:"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnAccesar
        '
        Me.btnAccesar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAccesar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccesar.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnAccesar.Image = Global.My.Resources.Resources.tick
        Me.btnAccesar.Location = New System.Drawing.Point(463, 273)
        Me.btnAccesar.Name = "btnAccesar"
        Me.btnAccesar.Size = New System.Drawing.Size(111, 36)
        Me.btnAccesar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAccesar.TabIndex = 201
        Me.btnAccesar.Text = "Accesar"
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(12, 1)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(562, 32)
        Me.lblTitulo.TabIndex = 204
        Me.lblTitulo.Text = "Agregar licencia"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 321)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.dgvMultiRFC)
        Me.Controls.Add(Me.libComplementos)
        Me.Controls.Add(Me.txtHasta)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.txtDesde)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.lblMultiRFC)
        Me.Controls.Add(Me.lblcomplementos)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtProducto)
        Me.Controls.Add(Me.lblProducto)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtRFC)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.btnLicencia)
        Me.Controls.Add(Me.txtLicencia)
        Me.Controls.Add(Me.LabelX28)
        Me.Controls.Add(Me.btnAccesar)
        Me.DoubleBuffered = True
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMultiRFC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents dgvMultiRFC As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RFC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents usuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents contrasena As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents libComplementos As System.Windows.Forms.ListBox
    Friend WithEvents txtHasta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDesde As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblMultiRFC As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblcomplementos As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombre As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtProducto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblProducto As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVersion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnLicencia As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtLicencia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Private WithEvents btnAccesar As DevComponents.DotNetBar.ButtonX
    Private WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
End Class
