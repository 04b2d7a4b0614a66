Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsuariosControl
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
  Private Sub InitializeComponent()
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsuariosControl))
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
    Me.dgvUsuarios = New DevComponents.DotNetBar.Controls.DataGridViewX()
    Me.usr_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
    Me.usr_usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.usr_clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.usr_perfilID = New DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn()
    Me.usr_estatus = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
    Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
    Me.saveButton = New DevComponents.DotNetBar.ButtonX()
    Me.labelX5 = New DevComponents.DotNetBar.LabelX()
    Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
    Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
    Me.panelEx1.SuspendLayout()
    CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'panelEx1
    '
    Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
    Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.panelEx1.Controls.Add(Me.dgvUsuarios)
    Me.panelEx1.Controls.Add(Me.cancelButton)
    Me.panelEx1.Controls.Add(Me.saveButton)
    Me.panelEx1.Controls.Add(Me.labelX5)
    Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.panelEx1.Location = New System.Drawing.Point(0, 0)
    Me.panelEx1.Name = "panelEx1"
    Me.panelEx1.Size = New System.Drawing.Size(400, 450)
    Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
    Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
    Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
    Me.panelEx1.Style.GradientAngle = 90
    Me.panelEx1.TabIndex = 0
    '
    'dgvUsuarios
    '
    Me.dgvUsuarios.AllowUserToDeleteRows = False
    Me.dgvUsuarios.AllowUserToResizeColumns = False
    Me.dgvUsuarios.AllowUserToResizeRows = False
    Me.dgvUsuarios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dgvUsuarios.BackgroundColor = System.Drawing.Color.White
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvUsuarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
    Me.dgvUsuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvUsuarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.usr_ID, Me.eliminar, Me.usr_usuario, Me.usr_clave, Me.usr_perfilID, Me.usr_estatus})
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvUsuarios.DefaultCellStyle = DataGridViewCellStyle2
    Me.dgvUsuarios.EnableHeadersVisualStyles = False
    Me.dgvUsuarios.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
    Me.dgvUsuarios.Location = New System.Drawing.Point(16, 48)
    Me.dgvUsuarios.Name = "dgvUsuarios"
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvUsuarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
    Me.dgvUsuarios.RowHeadersVisible = False
    Me.dgvUsuarios.RowHeadersWidth = 21
    Me.dgvUsuarios.Size = New System.Drawing.Size(363, 335)
    Me.dgvUsuarios.TabIndex = 1
    '
    'usr_ID
    '
    Me.usr_ID.DataPropertyName = "usr_ID"
    Me.usr_ID.HeaderText = "IdUsuario"
    Me.usr_ID.Name = "usr_ID"
    Me.usr_ID.Visible = False
    '
    'eliminar
    '
    Me.eliminar.HeaderText = ""
    Me.eliminar.Image = CType(resources.GetObject("eliminar.Image"), System.Drawing.Image)
    Me.eliminar.Name = "eliminar"
    Me.eliminar.Text = Nothing
    Me.eliminar.Width = 20
    '
    'usr_usuario
    '
    Me.usr_usuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.usr_usuario.DataPropertyName = "usr_usuario"
    Me.usr_usuario.HeaderText = "Usuario"
    Me.usr_usuario.MaxInputLength = 50
    Me.usr_usuario.Name = "usr_usuario"
    '
    'usr_clave
    '
    Me.usr_clave.DataPropertyName = "usr_clave"
    Me.usr_clave.HeaderText = "Contraseña"
    Me.usr_clave.MaxInputLength = 50
    Me.usr_clave.Name = "usr_clave"
    Me.usr_clave.Width = 90
    '
    'usr_perfilID
    '
    Me.usr_perfilID.DataPropertyName = "usr_perfilID"
    Me.usr_perfilID.DisplayMember = "Text"
    Me.usr_perfilID.DropDownHeight = 106
    Me.usr_perfilID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.usr_perfilID.DropDownWidth = 121
    Me.usr_perfilID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.usr_perfilID.HeaderText = "Tipo"
    Me.usr_perfilID.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.usr_perfilID.IntegralHeight = False
    Me.usr_perfilID.ItemHeight = 15
    Me.usr_perfilID.Name = "usr_perfilID"
    Me.usr_perfilID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.usr_perfilID.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.usr_perfilID.Width = 90
    '
    'usr_estatus
    '
    Me.usr_estatus.Checked = True
    Me.usr_estatus.CheckState = System.Windows.Forms.CheckState.Indeterminate
    Me.usr_estatus.CheckValue = Nothing
    Me.usr_estatus.DataPropertyName = "usr_estatus"
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.usr_estatus.DefaultCellStyle = DataGridViewCellStyle4
    Me.usr_estatus.HeaderText = "Estatus"
    Me.usr_estatus.Name = "usr_estatus"
    Me.usr_estatus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.usr_estatus.Width = 45
    '
    'cancelButton
    '
    Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
    Me.cancelButton.Location = New System.Drawing.Point(291, 400)
    Me.cancelButton.Name = "cancelButton"
    Me.cancelButton.Size = New System.Drawing.Size(88, 29)
    Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.cancelButton.TabIndex = 3
    Me.cancelButton.Text = "Cancelar"
    '
    'saveButton
    '
    Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
    Me.saveButton.Location = New System.Drawing.Point(197, 400)
    Me.saveButton.Name = "saveButton"
    Me.saveButton.Size = New System.Drawing.Size(88, 29)
    Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
    Me.saveButton.TabIndex = 2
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
    Me.labelX5.Text = "Administrar usuarios"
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
    'UsersControl
    '
    Me.Controls.Add(Me.panelEx1)
    Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MinimumSize = New System.Drawing.Size(400, 450)
    Me.Name = "UsersControl"
    Me.Size = New System.Drawing.Size(400, 450)
    Me.panelEx1.ResumeLayout(False)
    CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Private panelEx1 As DevComponents.DotNetBar.PanelEx
  Private cancelButton As DevComponents.DotNetBar.ButtonX
  Private saveButton As DevComponents.DotNetBar.ButtonX
  Private labelX5 As DevComponents.DotNetBar.LabelX
  Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
  Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
  Friend WithEvents dgvUsuarios As DevComponents.DotNetBar.Controls.DataGridViewX
  Friend WithEvents usr_ID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
  Friend WithEvents usr_usuario As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents usr_clave As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents usr_perfilID As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
  Friend WithEvents usr_estatus As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
End Class
End Namespace
