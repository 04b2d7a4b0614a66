<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpuestosLocales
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpuestosLocales))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnAgregar = New DevComponents.DotNetBar.ButtonX()
        Me.btnCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.dgvImpuestosLocales = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.loc_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.loc_nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_tasa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loc_tipoimpuestoID = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.usar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgvImpuestosLocales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAgregar
        '
        Me.btnAgregar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAgregar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAgregar.Image = Global.My.Resources.Resources.Agregar1
        Me.btnAgregar.Location = New System.Drawing.Point(228, 404)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(103, 29)
        Me.btnAgregar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAgregar.TabIndex = 19
        Me.btnAgregar.Text = "Agregar"
        '
        'btnCerrar
        '
        Me.btnCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCerrar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCerrar.Location = New System.Drawing.Point(343, 404)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(103, 29)
        Me.btnCerrar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCerrar.TabIndex = 20
        Me.btnCerrar.Text = "Cerrar"
        '
        'dgvImpuestosLocales
        '
        Me.dgvImpuestosLocales.AllowUserToDeleteRows = False
        Me.dgvImpuestosLocales.AllowUserToResizeRows = False
        Me.dgvImpuestosLocales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvImpuestosLocales.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImpuestosLocales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvImpuestosLocales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImpuestosLocales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.loc_ID, Me.Eliminar, Me.loc_nombre, Me.loc_tasa, Me.loc_tipoimpuestoID, Me.usar})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvImpuestosLocales.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvImpuestosLocales.EnableHeadersVisualStyles = False
        Me.dgvImpuestosLocales.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvImpuestosLocales.Location = New System.Drawing.Point(12, 12)
        Me.dgvImpuestosLocales.Name = "dgvImpuestosLocales"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImpuestosLocales.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvImpuestosLocales.RowHeadersVisible = False
        Me.dgvImpuestosLocales.RowHeadersWidth = 21
        Me.dgvImpuestosLocales.Size = New System.Drawing.Size(434, 371)
        Me.dgvImpuestosLocales.TabIndex = 21
        '
        'loc_ID
        '
        Me.loc_ID.DataPropertyName = "loc_ID"
        DataGridViewCellStyle2.NullValue = "0"
        Me.loc_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.loc_ID.Frozen = True
        Me.loc_ID.HeaderText = "Id"
        Me.loc_ID.Name = "loc_ID"
        Me.loc_ID.Visible = False
        '
        'Eliminar
        '
        Me.Eliminar.Frozen = True
        Me.Eliminar.HeaderText = ""
        Me.Eliminar.Image = CType(resources.GetObject("Eliminar.Image"), System.Drawing.Image)
        Me.Eliminar.Name = "Eliminar"
        Me.Eliminar.Text = Nothing
        Me.Eliminar.Width = 20
        '
        'loc_nombre
        '
        Me.loc_nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.loc_nombre.DataPropertyName = "loc_nombre"
        Me.loc_nombre.HeaderText = "Impuestos Locales Retenidos"
        Me.loc_nombre.Name = "loc_nombre"
        '
        'loc_tasa
        '
        Me.loc_tasa.DataPropertyName = "loc_tasa"
        Me.loc_tasa.HeaderText = "Tasa"
        Me.loc_tasa.Name = "loc_tasa"
        Me.loc_tasa.Width = 50
        '
        'loc_tipoimpuestoID
        '
        Me.loc_tipoimpuestoID.DataPropertyName = "loc_tipoimpuestoID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.loc_tipoimpuestoID.DefaultCellStyle = DataGridViewCellStyle6
        Me.loc_tipoimpuestoID.HeaderText = "Tipo"
        Me.loc_tipoimpuestoID.Name = "loc_tipoimpuestoID"
        Me.loc_tipoimpuestoID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.loc_tipoimpuestoID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.loc_tipoimpuestoID.Width = 120
        '
        'usar
        '
        Me.usar.DataPropertyName = "usar"
        Me.usar.HeaderText = "Usar"
        Me.usar.Name = "usar"
        Me.usar.Width = 35
        '
        'frmImpuestosLocales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 445)
        Me.Controls.Add(Me.dgvImpuestosLocales)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.btnAgregar)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImpLoc"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Catálogo de impuestos locales retenidos"
        CType(Me.dgvImpuestosLocales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAgregar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCerrar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dgvImpuestosLocales As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents loc_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents loc_nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents loc_tasa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents loc_tipoimpuestoID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents usar As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
