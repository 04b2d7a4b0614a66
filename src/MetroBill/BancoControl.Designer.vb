Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BancoControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BancoControl))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.dgvBanco = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.ban_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ban_codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ban_nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ban_descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ban_estatus = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.panelEx1.SuspendLayout()
        CType(Me.dgvBanco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.dgvBanco)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(752, 450)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'dgvBanco
        '
        Me.dgvBanco.AllowUserToDeleteRows = False
        Me.dgvBanco.AllowUserToResizeRows = False
        Me.dgvBanco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvBanco.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBanco.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvBanco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBanco.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ban_ID, Me.Eliminar, Me.ban_codigo, Me.ban_nombre, Me.ban_descripcion, Me.ban_estatus})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvBanco.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvBanco.EnableHeadersVisualStyles = False
        Me.dgvBanco.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvBanco.Location = New System.Drawing.Point(16, 48)
        Me.dgvBanco.Name = "dgvBanco"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBanco.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvBanco.RowHeadersVisible = False
        Me.dgvBanco.RowHeadersWidth = 21
        Me.dgvBanco.Size = New System.Drawing.Size(715, 335)
        Me.dgvBanco.TabIndex = 1
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.cancelButton.Location = New System.Drawing.Point(643, 401)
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
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.saveButton.Location = New System.Drawing.Point(549, 401)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.saveButton.TabIndex = 3
        Me.saveButton.Text = "Guardar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(213, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Catalogo de Bancos"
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
        'ban_ID
        '
        Me.ban_ID.DataPropertyName = "ban_ID"
        DataGridViewCellStyle4.NullValue = "0"
        Me.ban_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.ban_ID.HeaderText = "Id"
        Me.ban_ID.Name = "ban_ID"
        Me.ban_ID.Visible = False
        Me.ban_ID.Width = 5
        '
        'Eliminar
        '
        Me.Eliminar.HeaderText = ""
        Me.Eliminar.Image = CType(resources.GetObject("Eliminar.Image"), System.Drawing.Image)
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.Text = Nothing
        Me.Eliminar.Width = 20
        '
        'ban_codigo
        '
        Me.ban_codigo.DataPropertyName = "ban_codigo"
        Me.ban_codigo.HeaderText = "Clave"
        Me.ban_codigo.MaxInputLength = 3
        Me.ban_codigo.Name = "ban_codigo"
        Me.ban_codigo.Width = 40
        '
        'ban_nombre
        '
        Me.ban_nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ban_nombre.DataPropertyName = "ban_nombre"
        Me.ban_nombre.FillWeight = 200.0!
        Me.ban_nombre.HeaderText = "Banco"
        Me.ban_nombre.Name = "ban_nombre"
        '
        'ban_descripcion
        '
        Me.ban_descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ban_descripcion.DataPropertyName = "ban_descripcion"
        Me.ban_descripcion.FillWeight = 500.0!
        Me.ban_descripcion.HeaderText = "Descripcion"
        Me.ban_descripcion.Name = "ban_descripcion"
        '
        'ban_estatus
        '
        Me.ban_estatus.Checked = True
        Me.ban_estatus.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ban_estatus.CheckValue = Nothing
        Me.ban_estatus.DataPropertyName = "ban_estatus"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = "0"
        Me.ban_estatus.DefaultCellStyle = DataGridViewCellStyle5
        Me.ban_estatus.HeaderText = "Estatus"
        Me.ban_estatus.Name = "ban_estatus"
        Me.ban_estatus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ban_estatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ban_estatus.Width = 50
        '
        'BancoControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(752, 450)
        Me.Name = "BancoControl"
        Me.Size = New System.Drawing.Size(752, 450)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.dgvBanco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents dgvBanco As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents saveButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ban_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ban_codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ban_nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ban_descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ban_estatus As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
End Class
End Namespace
