Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CondicionesPagoControl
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CondicionesPagoControl))
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.dgvCondicionesPago = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.cond_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.cond_codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cond_descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cond_dias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cond_estatus = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.panelEx1.SuspendLayout()
        CType(Me.dgvCondicionesPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.dgvCondicionesPago)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(600, 450)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'dgvCondicionesPago
        '
        Me.dgvCondicionesPago.AllowUserToResizeColumns = False
        Me.dgvCondicionesPago.AllowUserToResizeRows = False
        Me.dgvCondicionesPago.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvCondicionesPago.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCondicionesPago.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvCondicionesPago.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvCondicionesPago.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cond_ID, Me.eliminar, Me.cond_codigo, Me.cond_descripcion, Me.cond_dias, Me.cond_estatus})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCondicionesPago.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvCondicionesPago.EnableHeadersVisualStyles = False
        Me.dgvCondicionesPago.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvCondicionesPago.Location = New System.Drawing.Point(16, 48)
        Me.dgvCondicionesPago.Name = "dgvCondicionesPago"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCondicionesPago.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvCondicionesPago.RowHeadersVisible = False
        Me.dgvCondicionesPago.RowHeadersWidth = 21
        Me.dgvCondicionesPago.Size = New System.Drawing.Size(569, 352)
        Me.dgvCondicionesPago.TabIndex = 1
        '
        'cond_ID
        '
        Me.cond_ID.DataPropertyName = "cond_ID"
        Me.cond_ID.HeaderText = "idTipo"
        Me.cond_ID.Name = "cond_ID"
        Me.cond_ID.Visible = False
        '
        'eliminar
        '
        Me.eliminar.HeaderText = ""
        Me.eliminar.Image = CType(resources.GetObject("eliminar.Image"), System.Drawing.Image)
        Me.eliminar.Name = "eliminar"
        Me.eliminar.Text = Nothing
        Me.eliminar.Width = 20
        '
        'cond_codigo
        '
        Me.cond_codigo.DataPropertyName = "cond_codigo"
        Me.cond_codigo.HeaderText = "Abrev."
        Me.cond_codigo.Name = "cond_codigo"
        Me.cond_codigo.Width = 50
        '
        'cond_descripcion
        '
        Me.cond_descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cond_descripcion.DataPropertyName = "cond_descripcion"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cond_descripcion.DefaultCellStyle = DataGridViewCellStyle12
        Me.cond_descripcion.HeaderText = "Descripción"
        Me.cond_descripcion.MaxInputLength = 35
        Me.cond_descripcion.Name = "cond_descripcion"
        '
        'cond_dias
        '
        Me.cond_dias.DataPropertyName = "cond_dias"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = "0"
        Me.cond_dias.DefaultCellStyle = DataGridViewCellStyle13
        Me.cond_dias.HeaderText = "Días pago"
        Me.cond_dias.Name = "cond_dias"
        Me.cond_dias.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cond_dias.Width = 70
        '
        'cond_estatus
        '
        Me.cond_estatus.Checked = True
        Me.cond_estatus.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cond_estatus.CheckValue = Nothing
        Me.cond_estatus.DataPropertyName = "cond_estatus"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cond_estatus.DefaultCellStyle = DataGridViewCellStyle14
        Me.cond_estatus.HeaderText = "Estatus"
        Me.cond_estatus.Name = "cond_estatus"
        Me.cond_estatus.Width = 50
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(498, 406)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cancelButton.TabIndex = 3
        Me.cancelButton.Text = "Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Location = New System.Drawing.Point(404, 406)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.saveButton.TabIndex = 2
        Me.saveButton.Text = "Guardar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(310, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Condiciones de pago"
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
        'PayConditionsControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(600, 450)
        Me.Name = "PayConditionsControl"
        Me.Size = New System.Drawing.Size(600, 450)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.dgvCondicionesPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents dgvCondicionesPago As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents cond_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents cond_codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cond_descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cond_dias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cond_estatus As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
End Class
End Namespace
