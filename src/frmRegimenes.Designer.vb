<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegimenes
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegimenes))
        Me.btnAgregarRegimen = New DevComponents.DotNetBar.ButtonX()
        Me.btnCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.dgvRegimenes = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.reg_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reg_clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reg_descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reg_fisica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reg_moral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgvRegimenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAgregarRegimen
        '
        Me.btnAgregarRegimen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAgregarRegimen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregarRegimen.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnAgregarRegimen.Image = Global.My.Resources.Resources.Agregar1
        Me.btnAgregarRegimen.Location = New System.Drawing.Point(91, 308)
        Me.btnAgregarRegimen.Name = "btnAgregarRegimen"
        Me.btnAgregarRegimen.Size = New System.Drawing.Size(109, 29)
        Me.btnAgregarRegimen.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAgregarRegimen.TabIndex = 19
        Me.btnAgregarRegimen.Text = "Agregar"
        '
        'btnCerrar
        '
        Me.btnCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnCerrar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCerrar.Location = New System.Drawing.Point(206, 308)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(109, 29)
        Me.btnCerrar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCerrar.TabIndex = 20
        Me.btnCerrar.Text = "Cerrar"
        '
        'dgvRegimenes
        '
        Me.dgvRegimenes.AllowUserToAddRows = False
        Me.dgvRegimenes.AllowUserToDeleteRows = False
        Me.dgvRegimenes.AllowUserToResizeColumns = False
        Me.dgvRegimenes.AllowUserToResizeRows = False
        Me.dgvRegimenes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRegimenes.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvRegimenes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRegimenes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.reg_ID, Me.reg_clave, Me.reg_descripcion, Me.reg_fisica, Me.reg_moral, Me.usar})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegimenes.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRegimenes.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvRegimenes.Location = New System.Drawing.Point(1, 4)
        Me.dgvRegimenes.Name = "dgvRegimenes"
        Me.dgvRegimenes.RowHeadersVisible = False
        Me.dgvRegimenes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRegimenes.Size = New System.Drawing.Size(322, 294)
        Me.dgvRegimenes.TabIndex = 21
        '
        'reg_ID
        '
        Me.reg_ID.DataPropertyName = "reg_ID"
        Me.reg_ID.HeaderText = "reg_ID"
        Me.reg_ID.Name = "reg_ID"
        Me.reg_ID.Visible = False
        '
        'reg_clave
        '
        Me.reg_clave.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.reg_clave.DataPropertyName = "reg_clave"
        Me.reg_clave.HeaderText = "Clave"
        Me.reg_clave.Name = "reg_clave"
        Me.reg_clave.Visible = False
        Me.reg_clave.Width = 40
        '
        'reg_descripcion
        '
        Me.reg_descripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.reg_descripcion.DataPropertyName = "reg_descripcion"
        Me.reg_descripcion.HeaderText = "Catálogo SAT Regímenes"
        Me.reg_descripcion.Name = "reg_descripcion"
        Me.reg_descripcion.ReadOnly = True
        '
        'reg_fisica
        '
        Me.reg_fisica.DataPropertyName = "reg_fisica"
        Me.reg_fisica.HeaderText = "reg_fisica"
        Me.reg_fisica.Name = "reg_fisica"
        Me.reg_fisica.Visible = False
        '
        'reg_moral
        '
        Me.reg_moral.DataPropertyName = "reg_moral"
        Me.reg_moral.HeaderText = "reg_moral"
        Me.reg_moral.Name = "reg_moral"
        Me.reg_moral.Visible = False
        '
        'usar
        '
        Me.usar.DataPropertyName = "Usar"
        Me.usar.HeaderText = "Usar"
        Me.usar.Name = "usar"
        Me.usar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.usar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.usar.Width = 40
        '
        'frmRegimenes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 347)
        Me.Controls.Add(Me.dgvRegimenes)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.btnAgregarRegimen)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(450, 500)
        Me.MinimumSize = New System.Drawing.Size(339, 385)
        Me.Name = "frmRegimenes"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar regímenes fiscales"
        CType(Me.dgvRegimenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAgregarRegimen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCerrar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dgvRegimenes As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents reg_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reg_clave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reg_descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reg_fisica As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents reg_moral As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents usar As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
