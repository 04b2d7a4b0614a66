Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseControl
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.dgvMultiRFC = New DevComponents.DotNetBar.Controls.DataGridViewX
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RFC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.usuario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.contrasena = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.libComplementos = New System.Windows.Forms.ListBox
        Me.txtHasta = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.txtDesde = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.lblMultiRFC = New DevComponents.DotNetBar.LabelX
        Me.lblcomplementos = New DevComponents.DotNetBar.LabelX
        Me.txtNombre = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.txtProducto = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.lblProducto = New DevComponents.DotNetBar.LabelX
        Me.txtVersion = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.btnLicencia = New DevComponents.DotNetBar.ButtonX
        Me.txtLicencia = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.getBackButton = New DevComponents.DotNetBar.ButtonX
        Me.labelX5 = New DevComponents.DotNetBar.LabelX
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem
        Me.panelEx1.SuspendLayout()
        CType(Me.dgvMultiRFC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.dgvMultiRFC)
        Me.panelEx1.Controls.Add(Me.libComplementos)
        Me.panelEx1.Controls.Add(Me.txtHasta)
        Me.panelEx1.Controls.Add(Me.LabelX6)
        Me.panelEx1.Controls.Add(Me.txtDesde)
        Me.panelEx1.Controls.Add(Me.LabelX4)
        Me.panelEx1.Controls.Add(Me.lblMultiRFC)
        Me.panelEx1.Controls.Add(Me.lblcomplementos)
        Me.panelEx1.Controls.Add(Me.txtNombre)
        Me.panelEx1.Controls.Add(Me.LabelX3)
        Me.panelEx1.Controls.Add(Me.txtProducto)
        Me.panelEx1.Controls.Add(Me.lblProducto)
        Me.panelEx1.Controls.Add(Me.txtVersion)
        Me.panelEx1.Controls.Add(Me.LabelX2)
        Me.panelEx1.Controls.Add(Me.txtRFC)
        Me.panelEx1.Controls.Add(Me.LabelX1)
        Me.panelEx1.Controls.Add(Me.btnLicencia)
        Me.panelEx1.Controls.Add(Me.txtLicencia)
        Me.panelEx1.Controls.Add(Me.LabelX28)
        Me.panelEx1.Controls.Add(Me.getBackButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(450, 440)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'dgvMultiRFC
        '
        Me.dgvMultiRFC.AllowUserToAddRows = False
        Me.dgvMultiRFC.AllowUserToDeleteRows = False
        Me.dgvMultiRFC.AllowUserToResizeColumns = False
        Me.dgvMultiRFC.AllowUserToResizeRows = False
        Me.dgvMultiRFC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.dgvMultiRFC.Location = New System.Drawing.Point(99, 261)
        Me.dgvMultiRFC.Name = "dgvMultiRFC"
        Me.dgvMultiRFC.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMultiRFC.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvMultiRFC.RowHeadersVisible = False
        Me.dgvMultiRFC.Size = New System.Drawing.Size(302, 127)
        Me.dgvMultiRFC.TabIndex = 19
        Me.dgvMultiRFC.Visible = False
        '
        'Sucursal
        '
        Me.Sucursal.DataPropertyName = "sucursal"
        Me.Sucursal.HeaderText = "N"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.ReadOnly = True
        Me.Sucursal.Width = 20
        '
        'RFC
        '
        Me.RFC.DataPropertyName = "rfc"
        Me.RFC.HeaderText = "RFC"
        Me.RFC.Name = "RFC"
        Me.RFC.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "nombre"
        Me.Nombre.HeaderText = "Razón social"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'usuario
        '
        Me.usuario.DataPropertyName = "usuario"
        Me.usuario.HeaderText = "usuario"
        Me.usuario.Name = "usuario"
        Me.usuario.ReadOnly = True
        Me.usuario.Visible = False
        '
        'contrasena
        '
        Me.contrasena.DataPropertyName = "contrasena"
        Me.contrasena.HeaderText = "contraseña"
        Me.contrasena.Name = "contrasena"
        Me.contrasena.ReadOnly = True
        Me.contrasena.Visible = False
        '
        'libComplementos
        '
        Me.libComplementos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.libComplementos.FormattingEnabled = True
        Me.libComplementos.Location = New System.Drawing.Point(99, 212)
        Me.libComplementos.Name = "libComplementos"
        Me.libComplementos.Size = New System.Drawing.Size(302, 43)
        Me.libComplementos.TabIndex = 17
        Me.libComplementos.Visible = False
        '
        'txtHasta
        '
        Me.txtHasta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHasta.BackColor = System.Drawing.SystemColors.Control
        Me.txtHasta.Border.Class = "TextBoxBorder"
        Me.txtHasta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHasta.Location = New System.Drawing.Point(288, 183)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.ReadOnly = True
        Me.txtHasta.Size = New System.Drawing.Size(113, 22)
        Me.txtHasta.TabIndex = 15
        '
        'LabelX6
        '
        Me.LabelX6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(218, 183)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(64, 23)
        Me.LabelX6.TabIndex = 14
        Me.LabelX6.Text = "hasta:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDesde
        '
        Me.txtDesde.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesde.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesde.Border.Class = "TextBoxBorder"
        Me.txtDesde.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDesde.Location = New System.Drawing.Point(99, 183)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.ReadOnly = True
        Me.txtDesde.Size = New System.Drawing.Size(113, 22)
        Me.txtDesde.TabIndex = 13
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(5, 183)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(88, 23)
        Me.LabelX4.TabIndex = 12
        Me.LabelX4.Text = "Vigencia desde:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblMultiRFC
        '
        Me.lblMultiRFC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMultiRFC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMultiRFC.Location = New System.Drawing.Point(5, 261)
        Me.lblMultiRFC.Name = "lblMultiRFC"
        Me.lblMultiRFC.Size = New System.Drawing.Size(88, 23)
        Me.lblMultiRFC.TabIndex = 18
        Me.lblMultiRFC.Text = "Lista RFC's:"
        Me.lblMultiRFC.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblMultiRFC.Visible = False
        '
        'lblcomplementos
        '
        Me.lblcomplementos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblcomplementos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblcomplementos.Location = New System.Drawing.Point(5, 212)
        Me.lblcomplementos.Name = "lblcomplementos"
        Me.lblcomplementos.Size = New System.Drawing.Size(88, 23)
        Me.lblcomplementos.TabIndex = 16
        Me.lblcomplementos.Text = "Complementos:"
        Me.lblcomplementos.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblcomplementos.Visible = False
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.BackColor = System.Drawing.SystemColors.Control
        Me.txtNombre.Border.Class = "TextBoxBorder"
        Me.txtNombre.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNombre.Location = New System.Drawing.Point(99, 127)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(302, 22)
        Me.txtNombre.TabIndex = 7
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(5, 127)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(88, 23)
        Me.LabelX3.TabIndex = 6
        Me.LabelX3.Text = "Nombre:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtProducto
        '
        Me.txtProducto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProducto.BackColor = System.Drawing.SystemColors.Control
        Me.txtProducto.Border.Class = "TextBoxBorder"
        Me.txtProducto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProducto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtProducto.Location = New System.Drawing.Point(288, 155)
        Me.txtProducto.Name = "txtProducto"
        Me.txtProducto.ReadOnly = True
        Me.txtProducto.Size = New System.Drawing.Size(113, 22)
        Me.txtProducto.TabIndex = 11
        '
        'lblProducto
        '
        Me.lblProducto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProducto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblProducto.Location = New System.Drawing.Point(218, 155)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(64, 23)
        Me.lblProducto.TabIndex = 10
        Me.lblProducto.Text = "Producto:"
        Me.lblProducto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtVersion
        '
        Me.txtVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVersion.BackColor = System.Drawing.SystemColors.Control
        Me.txtVersion.Border.Class = "TextBoxBorder"
        Me.txtVersion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtVersion.Location = New System.Drawing.Point(99, 155)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.Size = New System.Drawing.Size(113, 22)
        Me.txtVersion.TabIndex = 9
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(5, 155)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(88, 23)
        Me.LabelX2.TabIndex = 8
        Me.LabelX2.Text = "Versión:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtRFC
        '
        Me.txtRFC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRFC.BackColor = System.Drawing.SystemColors.Control
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRFC.Location = New System.Drawing.Point(99, 99)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.ReadOnly = True
        Me.txtRFC.Size = New System.Drawing.Size(113, 22)
        Me.txtRFC.TabIndex = 5
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(5, 99)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 23)
        Me.LabelX1.TabIndex = 4
        Me.LabelX1.Text = "RFC:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnLicencia
        '
        Me.btnLicencia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLicencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLicencia.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLicencia.Location = New System.Drawing.Point(407, 63)
        Me.btnLicencia.Name = "btnLicencia"
        Me.btnLicencia.Size = New System.Drawing.Size(31, 23)
        Me.btnLicencia.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLicencia.TabIndex = 3
        Me.btnLicencia.Text = "..."
        '
        'txtLicencia
        '
        Me.txtLicencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicencia.BackColor = System.Drawing.SystemColors.Control
        Me.txtLicencia.Border.Class = "TextBoxBorder"
        Me.txtLicencia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLicencia.Location = New System.Drawing.Point(99, 63)
        Me.txtLicencia.Name = "txtLicencia"
        Me.txtLicencia.ReadOnly = True
        Me.txtLicencia.Size = New System.Drawing.Size(302, 22)
        Me.txtLicencia.TabIndex = 2
        '
        'LabelX28
        '
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Location = New System.Drawing.Point(5, 63)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(88, 23)
        Me.LabelX28.TabIndex = 1
        Me.LabelX28.Text = "Archivo:"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'getBackButton
        '
        Me.getBackButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.getBackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.getBackButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.getBackButton.Location = New System.Drawing.Point(350, 399)
        Me.getBackButton.Name = "getBackButton"
        Me.getBackButton.Size = New System.Drawing.Size(88, 29)
        Me.getBackButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.getBackButton.TabIndex = 20
        Me.getBackButton.Text = "Regresar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 24)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(183, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Agregar licencia"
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
        Me.LabelItem1.BorderSide = DevComponents.DotNetBar.eBorderSide.Right
        Me.LabelItem1.BorderType = DevComponents.DotNetBar.eBorderType.Sunken
        Me.LabelItem1.CanCustomize = False
        Me.LabelItem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem1.Name = "LabelItem1"
        '
        'LicenseControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(450, 440)
        Me.Name = "LicenseControl"
        Me.Size = New System.Drawing.Size(450, 440)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.dgvMultiRFC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private getBackButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnLicencia As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtLicencia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDesde As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombre As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVersion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtHasta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents libComplementos As System.Windows.Forms.ListBox
    Friend WithEvents lblcomplementos As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtProducto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblProducto As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvMultiRFC As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents lblMultiRFC As DevComponents.DotNetBar.LabelX
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RFC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents usuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents contrasena As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
