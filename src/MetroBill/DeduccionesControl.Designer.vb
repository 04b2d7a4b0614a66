Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeduccionesControl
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeduccionesControl))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.dgvDeducciones = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.red_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.red_empresaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.red_clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.red_descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.red_codigo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.red_estatus = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.panelEx1.SuspendLayout()
        CType(Me.dgvDeducciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.cbxEmpresa)
        Me.panelEx1.Controls.Add(Me.lblNombre)
        Me.panelEx1.Controls.Add(Me.dgvDeducciones)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(800, 450)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(613, 20)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(170, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxEmpresa.TabIndex = 8
        '
        'lblNombre
        '
        Me.lblNombre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.lblNombre.Location = New System.Drawing.Point(532, 21)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(75, 20)
        Me.lblNombre.TabIndex = 7
        Me.lblNombre.Text = "Empresa:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dgvDeducciones
        '
        Me.dgvDeducciones.AllowUserToDeleteRows = False
        Me.dgvDeducciones.AllowUserToResizeRows = False
        Me.dgvDeducciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDeducciones.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDeducciones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDeducciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDeducciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.red_ID, Me.red_empresaID, Me.Eliminar, Me.red_clave, Me.red_descripcion, Me.red_codigo, Me.red_estatus})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDeducciones.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDeducciones.EnableHeadersVisualStyles = False
        Me.dgvDeducciones.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvDeducciones.Location = New System.Drawing.Point(16, 48)
        Me.dgvDeducciones.Name = "dgvDeducciones"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDeducciones.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDeducciones.RowHeadersVisible = False
        Me.dgvDeducciones.RowHeadersWidth = 21
        Me.dgvDeducciones.Size = New System.Drawing.Size(767, 335)
        Me.dgvDeducciones.TabIndex = 1
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.cancelButton.Location = New System.Drawing.Point(695, 401)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cancelButton.TabIndex = 4
        Me.cancelButton.Text = "Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.saveButton.Location = New System.Drawing.Point(601, 401)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.saveButton.TabIndex = 3
        Me.saveButton.Text = "Guardar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(342, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Catálogo de Deducciones"
        '
        'GalleryContainer2
        '
        '
        '
        '
        Me.GalleryContainer2.BackgroundStyle.Class = "RibbonFileMenuColumnTwoContainer"
        Me.GalleryContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.GalleryContainer2.EnableGalleryPopup = False
        Me.GalleryContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.GalleryContainer2.MinimumSize = New System.Drawing.Size(180, 240)
        Me.GalleryContainer2.MultiLine = False
        Me.GalleryContainer2.Name = "GalleryContainer2"
        Me.GalleryContainer2.PopupUsesStandardScrollbars = False
        '
        '
        '
        Me.GalleryContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        '
        'LabelItem1
        '
        Me.LabelItem1.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem1.BorderType = DevComponents.DotNetBar.eBorderType.Tab
        Me.LabelItem1.CanCustomize = False
        Me.LabelItem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem1.Name = "LabelItem1"
        '
        'red_ID
        '
        Me.red_ID.DataPropertyName = "red_ID"
        DataGridViewCellStyle3.NullValue = "0"
        Me.red_ID.DefaultCellStyle = DataGridViewCellStyle3
        Me.red_ID.HeaderText = "Id"
        Me.red_ID.Name = "red_ID"
        Me.red_ID.Visible = False
        '
        'red_empresaID
        '
        Me.red_empresaID.DataPropertyName = "red_empresaID"
        Me.red_empresaID.HeaderText = "red_empresaID"
        Me.red_empresaID.Name = "red_empresaID"
        Me.red_empresaID.Visible = False
        '
        'Eliminar
        '
        Me.Eliminar.HeaderText = ""
        Me.Eliminar.Image = CType(resources.GetObject("Eliminar.Image"), System.Drawing.Image)
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.Text = Nothing
        Me.Eliminar.Width = 20
        '
        'red_clave
        '
        Me.red_clave.DataPropertyName = "red_clave"
        Me.red_clave.HeaderText = "Clave"
        Me.red_clave.MaxInputLength = 3
        Me.red_clave.Name = "red_clave"
        Me.red_clave.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.red_clave.Width = 50
        '
        'red_descripcion
        '
        Me.red_descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.red_descripcion.DataPropertyName = "red_descripcion"
        Me.red_descripcion.FillWeight = 200.0!
        Me.red_descripcion.HeaderText = "Concepto de Deducción"
        Me.red_descripcion.MaxInputLength = 255
        Me.red_descripcion.Name = "red_descripcion"
        '
        'red_codigo
        '
        Me.red_codigo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.red_codigo.DataPropertyName = "red_codigo"
        Me.red_codigo.FillWeight = 200.0!
        Me.red_codigo.HeaderText = "Deducción SAT"
        Me.red_codigo.Name = "red_codigo"
        '
        'red_estatus
        '
        Me.red_estatus.Checked = True
        Me.red_estatus.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.red_estatus.CheckValue = Nothing
        Me.red_estatus.DataPropertyName = "red_estatus"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = "0"
        Me.red_estatus.DefaultCellStyle = DataGridViewCellStyle6
        Me.red_estatus.HeaderText = "Estatus"
        Me.red_estatus.Name = "red_estatus"
        Me.red_estatus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.red_estatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.red_estatus.Width = 70
        '
        'DeduccionesControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(800, 450)
        Me.Name = "DeduccionesControl"
        Me.Size = New System.Drawing.Size(800, 450)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.dgvDeducciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents dgvDeducciones As DevComponents.DotNetBar.Controls.DataGridViewX 'Tabla donde se mostrarán los datos
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents red_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents red_empresaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents red_clave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents red_descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents red_codigo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents red_estatus As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
End Class
End Namespace
