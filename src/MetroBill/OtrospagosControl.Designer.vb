Namespace MetroBill
Partial Class OtrospagosControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OtrospagosControl))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.dgvOtrospagos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.DataGridViewButtonXColumn1 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.reo_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reo_empresaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.reo_clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reo_descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reo_codigo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.reo_estatus = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.panelEx1.SuspendLayout()
        CType(Me.dgvOtrospagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.panelEx1.Controls.Add(Me.cbxEmpresa)
        Me.panelEx1.Controls.Add(Me.lblNombre)
        Me.panelEx1.Controls.Add(Me.dgvOtrospagos)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(850, 450)
        '
        '
        '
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
        Me.cbxEmpresa.Location = New System.Drawing.Point(661, 20)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(170, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxEmpresa.TabIndex = 6
        '
        'lblNombre
        '
        Me.lblNombre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.Location = New System.Drawing.Point(580, 21)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(75, 20)
        Me.lblNombre.TabIndex = 5
        Me.lblNombre.Text = "Empresa:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dgvOtrospagos
        '
        Me.dgvOtrospagos.AllowUserToDeleteRows = False
        Me.dgvOtrospagos.AllowUserToResizeRows = False
        Me.dgvOtrospagos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvOtrospagos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOtrospagos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvOtrospagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOtrospagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.reo_ID, Me.reo_empresaID, Me.Eliminar, Me.reo_clave, Me.reo_descripcion, Me.reo_codigo, Me.reo_estatus})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOtrospagos.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvOtrospagos.EnableHeadersVisualStyles = False
        Me.dgvOtrospagos.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvOtrospagos.Location = New System.Drawing.Point(16, 48)
        Me.dgvOtrospagos.Name = "dgvOtrospagos"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOtrospagos.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvOtrospagos.RowHeadersVisible = False
        Me.dgvOtrospagos.RowHeadersWidth = 21
        Me.dgvOtrospagos.Size = New System.Drawing.Size(815, 335)
        Me.dgvOtrospagos.TabIndex = 1
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cancelButton.Location = New System.Drawing.Point(743, 401)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cancelButton.TabIndex = 4
        Me.cancelButton.Text = "Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.saveButton.Location = New System.Drawing.Point(649, 401)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.saveButton.TabIndex = 3
        Me.saveButton.Text = "Guardar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(297, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Catalogo de Otrospagos"
        '
        'GalleryContainer2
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
        'DataGridViewButtonXColumn1
        '
        Me.DataGridViewButtonXColumn1.HeaderText = ""
        Me.DataGridViewButtonXColumn1.Image = CType(resources.GetObject("DataGridViewButtonXColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewButtonXColumn1.MinimumWidth = 10
        Me.DataGridViewButtonXColumn1.Name = "DataGridViewButtonXColumn1"
        Me.DataGridViewButtonXColumn1.Text = Nothing
        Me.DataGridViewButtonXColumn1.Width = 20
        '
        'reo_ID
        '
        Me.reo_ID.DataPropertyName = "reo_ID"
        DataGridViewCellStyle12.NullValue = "0"
        Me.reo_ID.DefaultCellStyle = DataGridViewCellStyle12
        Me.reo_ID.HeaderText = "Id"
        Me.reo_ID.Name = "reo_ID"
        Me.reo_ID.Visible = False
        '
        'reo_empresaID
        '
        Me.reo_empresaID.DataPropertyName = "reo_empresaID"
        Me.reo_empresaID.HeaderText = "rep_empresaID"
        Me.reo_empresaID.Name = "reo_empresaID"
        Me.reo_empresaID.Visible = False
        '
        'Eliminar
        '
        Me.Eliminar.HeaderText = ""
        Me.Eliminar.Image = CType(resources.GetObject("Eliminar.Image"), System.Drawing.Image)
        Me.Eliminar.MinimumWidth = 10
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.Text = Nothing
        Me.Eliminar.Width = 20
        '
        'reo_clave
        '
        Me.reo_clave.DataPropertyName = "reo_clave"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.reo_clave.DefaultCellStyle = DataGridViewCellStyle13
        Me.reo_clave.HeaderText = "Clave"
        Me.reo_clave.MaxInputLength = 3
        Me.reo_clave.Name = "reo_clave"
        Me.reo_clave.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.reo_clave.Width = 50
        '
        'reo_descripcion
        '
        Me.reo_descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.reo_descripcion.DataPropertyName = "reo_descripcion"
        Me.reo_descripcion.FillWeight = 200.0!
        Me.reo_descripcion.HeaderText = "Concepto de otros pagos"
        Me.reo_descripcion.Name = "reo_descripcion"
        '
        'reo_codigo
        '
        Me.reo_codigo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.reo_codigo.DataPropertyName = "reo_codigo"
        Me.reo_codigo.FillWeight = 200.0!
        Me.reo_codigo.HeaderText = "Otros pagos SAT"
        Me.reo_codigo.Name = "reo_codigo"
        '
        'reo_estatus
        '
        Me.reo_estatus.Checked = True
        Me.reo_estatus.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.reo_estatus.CheckValue = Nothing
        Me.reo_estatus.DataPropertyName = "reo_estatus"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = "1"
        Me.reo_estatus.DefaultCellStyle = DataGridViewCellStyle6
        Me.reo_estatus.HeaderText = "Estatus"
        Me.reo_estatus.Name = "reo_estatus"
        Me.reo_estatus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.reo_estatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.reo_estatus.Width = 70
        '
        'OtrospagosControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(850, 450)
        Me.Name = "OtrospagosControl"
        Me.Size = New System.Drawing.Size(850, 450)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.dgvOtrospagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents dgvOtrospagos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents saveButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridViewButtonXColumn1 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents reo_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reo_empresaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents reo_clave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reo_descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reo_codigo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents reo_estatus As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn

End Class
End Namespace
