<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductoBusqueda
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
    Friend WithEvents BindingNavigatorEx1 As DevComponents.DotNetBar.Controls.BindingNavigatorEx

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductoBusqueda))
        Me.BindingNavigatorEx1 = New DevComponents.DotNetBar.Controls.BindingNavigatorEx(Me.components)
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.txtDescripcion = New DevComponents.DotNetBar.TextBoxItem()
        Me.tsbtnBuscar = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.MetroStatusBar1 = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.LabelItem11 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem6 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem7 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem8 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem9 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem10 = New DevComponents.DotNetBar.LabelItem()
        Me.lblCount = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem12 = New DevComponents.DotNetBar.LabelItem()
        Me.dgvProducto = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCRIPCION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IEPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TasaIVARet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnBorr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.BindingNavigatorEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BindingNavigatorEx1
        '
        Me.BindingNavigatorEx1.AntiAlias = True
        Me.BindingNavigatorEx1.CountLabel = Nothing
        Me.BindingNavigatorEx1.CountLabelFormat = "of {0}"
        Me.BindingNavigatorEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BindingNavigatorEx1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BindingNavigatorEx1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem2, Me.txtDescripcion, Me.tsbtnBuscar, Me.LabelItem1, Me.ButtonItem1})
        Me.BindingNavigatorEx1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigatorEx1.Name = "BindingNavigatorEx1"
        Me.BindingNavigatorEx1.Size = New System.Drawing.Size(594, 25)
        Me.BindingNavigatorEx1.Stretch = True
        Me.BindingNavigatorEx1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BindingNavigatorEx1.TabIndex = 0
        Me.BindingNavigatorEx1.TabStop = False
        Me.BindingNavigatorEx1.Text = "BindingNavigatorEx1"
        '
        'LabelItem2
        '
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Text = "Descripción"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.TextBoxWidth = 350
        Me.txtDescripcion.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'tsbtnBuscar
        '
        Me.tsbtnBuscar.Image = Global.My.Resources.Resources.Buscar
        Me.tsbtnBuscar.Name = "tsbtnBuscar"
        Me.tsbtnBuscar.Text = "&Buscar"
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "|"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Image = Global.My.Resources.Resources.Agregar1
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Tooltip = "Agregar nuevo producto (F3)"
        '
        'MetroStatusBar1
        '
        Me.MetroStatusBar1.BackColor = System.Drawing.Color.White
        Me.MetroStatusBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroStatusBar1.ContainerControlProcessDialogKey = True
        Me.MetroStatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MetroStatusBar1.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroStatusBar1.ForeColor = System.Drawing.Color.Black
        Me.MetroStatusBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem11, Me.LabelItem3, Me.LabelItem4, Me.LabelItem5, Me.LabelItem6, Me.LabelItem7, Me.LabelItem8, Me.LabelItem9, Me.LabelItem10, Me.lblCount, Me.LabelItem12})
        Me.MetroStatusBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.MetroStatusBar1.Location = New System.Drawing.Point(0, 556)
        Me.MetroStatusBar1.Name = "MetroStatusBar1"
        Me.MetroStatusBar1.Size = New System.Drawing.Size(594, 22)
        Me.MetroStatusBar1.TabIndex = 1
        Me.MetroStatusBar1.Text = "MetroStatusBar1"
        '
        'LabelItem11
        '
        Me.LabelItem11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem11.ForeColor = System.Drawing.Color.White
        Me.LabelItem11.Name = "LabelItem11"
        Me.LabelItem11.Text = "Nuevo"
        '
        'LabelItem3
        '
        Me.LabelItem3.BackColor = System.Drawing.Color.White
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "F4"
        '
        'LabelItem4
        '
        Me.LabelItem4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem4.ForeColor = System.Drawing.Color.White
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Text = "Seleccionar"
        '
        'LabelItem5
        '
        Me.LabelItem5.BackColor = System.Drawing.Color.White
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.Text = "F5"
        '
        'LabelItem6
        '
        Me.LabelItem6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem6.ForeColor = System.Drawing.Color.White
        Me.LabelItem6.Name = "LabelItem6"
        Me.LabelItem6.Text = "Buscar"
        '
        'LabelItem7
        '
        Me.LabelItem7.BackColor = System.Drawing.Color.White
        Me.LabelItem7.Name = "LabelItem7"
        Me.LabelItem7.Text = "Escape"
        '
        'LabelItem8
        '
        Me.LabelItem8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem8.ForeColor = System.Drawing.Color.White
        Me.LabelItem8.Name = "LabelItem8"
        Me.LabelItem8.Text = "Salir"
        '
        'LabelItem9
        '
        Me.LabelItem9.Name = "LabelItem9"
        Me.LabelItem9.Text = "|"
        '
        'LabelItem10
        '
        Me.LabelItem10.BackColor = System.Drawing.Color.White
        Me.LabelItem10.Name = "LabelItem10"
        Me.LabelItem10.Text = "Resultados:"
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.White
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Text = "0"
        '
        'LabelItem12
        '
        Me.LabelItem12.BackColor = System.Drawing.Color.White
        Me.LabelItem12.Name = "LabelItem12"
        Me.LabelItem12.Text = "F3"
        '
        'dgvProducto
        '
        Me.dgvProducto.AllowUserToAddRows = False
        Me.dgvProducto.AllowUserToDeleteRows = False
        Me.dgvProducto.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProducto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProducto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CODIGO, Me.DESCRIPCION, Me.UNIDAD, Me.ColumnCuenta, Me.TIPO, Me.IVA, Me.IEPS, Me.TasaIVARet, Me.ColumnCosto, Me.PRECIO, Me.ColumnDisponible, Me.ColumnBorr})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProducto.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProducto.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvProducto.EnableHeadersVisualStyles = False
        Me.dgvProducto.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvProducto.Location = New System.Drawing.Point(0, 25)
        Me.dgvProducto.Name = "dgvProducto"
        Me.dgvProducto.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProducto.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProducto.RowHeadersVisible = False
        Me.dgvProducto.RowHeadersWidth = 21
        Me.dgvProducto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProducto.Size = New System.Drawing.Size(594, 531)
        Me.dgvProducto.TabIndex = 0
        '
        'CODIGO
        '
        Me.CODIGO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CODIGO.DataPropertyName = "Codigo"
        Me.CODIGO.HeaderText = "Código"
        Me.CODIGO.Name = "CODIGO"
        Me.CODIGO.ReadOnly = True
        Me.CODIGO.Width = 70
        '
        'DESCRIPCION
        '
        Me.DESCRIPCION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DESCRIPCION.DataPropertyName = "Descripcion"
        Me.DESCRIPCION.HeaderText = "Descripción"
        Me.DESCRIPCION.Name = "DESCRIPCION"
        Me.DESCRIPCION.ReadOnly = True
        '
        'UNIDAD
        '
        Me.UNIDAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UNIDAD.DataPropertyName = "Unidad"
        Me.UNIDAD.HeaderText = "Unidad"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = True
        Me.UNIDAD.Width = 70
        '
        'ColumnCuenta
        '
        Me.ColumnCuenta.DataPropertyName = "Cuenta"
        Me.ColumnCuenta.HeaderText = "Cuenta"
        Me.ColumnCuenta.Name = "ColumnCuenta"
        Me.ColumnCuenta.ReadOnly = True
        Me.ColumnCuenta.Visible = False
        Me.ColumnCuenta.Width = 69
        '
        'TIPO
        '
        Me.TIPO.DataPropertyName = "Tipo"
        Me.TIPO.HeaderText = "Tipo"
        Me.TIPO.Name = "TIPO"
        Me.TIPO.ReadOnly = True
        Me.TIPO.Visible = False
        Me.TIPO.Width = 54
        '
        'IVA
        '
        Me.IVA.DataPropertyName = "TasaIVA"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = Nothing
        Me.IVA.DefaultCellStyle = DataGridViewCellStyle4
        Me.IVA.HeaderText = "IVA"
        Me.IVA.Name = "IVA"
        Me.IVA.ReadOnly = True
        Me.IVA.Width = 40
        '
        'IEPS
        '
        Me.IEPS.DataPropertyName = "TasaIEPS"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IEPS.DefaultCellStyle = DataGridViewCellStyle5
        Me.IEPS.HeaderText = "IEPS"
        Me.IEPS.Name = "IEPS"
        Me.IEPS.ReadOnly = True
        Me.IEPS.Width = 50
        '
        'TasaIVARet
        '
        Me.TasaIVARet.DataPropertyName = "TasaIVARet"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TasaIVARet.DefaultCellStyle = DataGridViewCellStyle6
        Me.TasaIVARet.HeaderText = "IVA Ret"
        Me.TasaIVARet.Name = "TasaIVARet"
        Me.TasaIVARet.ReadOnly = True
        Me.TasaIVARet.Width = 55
        '
        'ColumnCosto
        '
        Me.ColumnCosto.DataPropertyName = "Costo"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C"
        Me.ColumnCosto.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColumnCosto.HeaderText = "Costo"
        Me.ColumnCosto.Name = "ColumnCosto"
        Me.ColumnCosto.ReadOnly = True
        Me.ColumnCosto.Visible = False
        Me.ColumnCosto.Width = 62
        '
        'PRECIO
        '
        Me.PRECIO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.PRECIO.DataPropertyName = "Precio"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "C"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.PRECIO.DefaultCellStyle = DataGridViewCellStyle8
        Me.PRECIO.HeaderText = "Precio"
        Me.PRECIO.Name = "PRECIO"
        Me.PRECIO.ReadOnly = True
        Me.PRECIO.Width = 63
        '
        'ColumnDisponible
        '
        Me.ColumnDisponible.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColumnDisponible.DataPropertyName = "Disponible"
        Me.ColumnDisponible.HeaderText = "Disp"
        Me.ColumnDisponible.Name = "ColumnDisponible"
        Me.ColumnDisponible.ReadOnly = True
        Me.ColumnDisponible.Visible = False
        Me.ColumnDisponible.Width = 55
        '
        'ColumnBorr
        '
        Me.ColumnBorr.DataPropertyName = "Borra"
        Me.ColumnBorr.HeaderText = "Borr"
        Me.ColumnBorr.Name = "ColumnBorr"
        Me.ColumnBorr.ReadOnly = True
        Me.ColumnBorr.Visible = False
        Me.ColumnBorr.Width = 54
        '
        'dlgBusquedaProducto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 578)
        Me.Controls.Add(Me.dgvProducto)
        Me.Controls.Add(Me.MetroStatusBar1)
        Me.Controls.Add(Me.BindingNavigatorEx1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "dlgBusquedaProducto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Búsqueda de producto"
        CType(Me.BindingNavigatorEx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MetroStatusBar1 As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents dgvProducto As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtDescripcion As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents tsbtnBuscar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem6 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem7 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem8 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem9 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblCount As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem10 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem11 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem12 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCRIPCION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IEPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TasaIVARet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRECIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnBorr As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
