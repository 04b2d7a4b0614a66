<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductoNuevo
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
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtCodigoDeBarras = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.pbImagen = New System.Windows.Forms.PictureBox()
        Me.btnEImagen = New DevComponents.DotNetBar.ButtonX()
        Me.cbxUnidad = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.txtArchivoImagen = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.txtPrecio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtMargen = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtCosto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.cbxTipo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblPersona = New DevComponents.DotNetBar.LabelX()
        Me.labelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtDescripcion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.txtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCodigoProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.btnInsertar = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.btnIgnorar = New DevComponents.DotNetBar.ButtonX()
        CType(Me.pbImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX3.Location = New System.Drawing.Point(166, 233)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(25, 23)
        Me.LabelX3.TabIndex = 60
        Me.LabelX3.Text = "%"
        '
        'txtCodigoDeBarras
        '
        Me.txtCodigoDeBarras.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCodigoDeBarras.Border.Class = "TextBoxBorder"
        Me.txtCodigoDeBarras.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtCodigoDeBarras.ForeColor = System.Drawing.Color.Black
        Me.txtCodigoDeBarras.Location = New System.Drawing.Point(79, 287)
        Me.txtCodigoDeBarras.MaxLength = 15
        Me.txtCodigoDeBarras.Name = "txtCodigoDeBarras"
        Me.txtCodigoDeBarras.Size = New System.Drawing.Size(157, 20)
        Me.txtCodigoDeBarras.TabIndex = 64
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX1.Location = New System.Drawing.Point(4, 286)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 63
        Me.LabelX1.Text = "Código barras:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'pbImagen
        '
        Me.pbImagen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pbImagen.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbImagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbImagen.Location = New System.Drawing.Point(269, 152)
        Me.pbImagen.Name = "pbImagen"
        Me.pbImagen.Size = New System.Drawing.Size(161, 152)
        Me.pbImagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbImagen.TabIndex = 68
        Me.pbImagen.TabStop = False
        '
        'btnEImagen
        '
        Me.btnEImagen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEImagen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEImagen.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnEImagen.Location = New System.Drawing.Point(399, 311)
        Me.btnEImagen.Name = "btnEImagen"
        Me.btnEImagen.Size = New System.Drawing.Size(31, 23)
        Me.btnEImagen.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnEImagen.TabIndex = 67
        Me.btnEImagen.Text = "..."
        '
        'cbxUnidad
        '
        Me.cbxUnidad.DisplayMember = "Text"
        Me.cbxUnidad.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxUnidad.FormattingEnabled = True
        Me.cbxUnidad.ItemHeight = 16
        Me.cbxUnidad.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7, Me.ComboItem8, Me.ComboItem10, Me.ComboItem9})
        Me.cbxUnidad.Location = New System.Drawing.Point(79, 178)
        Me.cbxUnidad.Name = "cbxUnidad"
        Me.cbxUnidad.Size = New System.Drawing.Size(157, 22)
        Me.cbxUnidad.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxUnidad.TabIndex = 55
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "Pieza"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "Kilogramo"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "Litro"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "Metro"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "Bulto"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "Tramo"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "M3"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "Servicio"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "Caja"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "No aplica"
        '
        'txtArchivoImagen
        '
        Me.txtArchivoImagen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchivoImagen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtArchivoImagen.Border.Class = "TextBoxBorder"
        Me.txtArchivoImagen.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtArchivoImagen.ForeColor = System.Drawing.Color.Black
        Me.txtArchivoImagen.Location = New System.Drawing.Point(79, 313)
        Me.txtArchivoImagen.MaxLength = 255
        Me.txtArchivoImagen.Name = "txtArchivoImagen"
        Me.txtArchivoImagen.ReadOnly = True
        Me.txtArchivoImagen.Size = New System.Drawing.Size(314, 20)
        Me.txtArchivoImagen.TabIndex = 66
        '
        'LabelX13
        '
        Me.LabelX13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX13.Location = New System.Drawing.Point(23, 310)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(56, 23)
        Me.LabelX13.TabIndex = 65
        Me.LabelX13.Text = "Imágen:"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtPrecio
        '
        Me.txtPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtPrecio.Border.Class = "TextBoxBorder"
        Me.txtPrecio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtPrecio.ForeColor = System.Drawing.Color.Black
        Me.txtPrecio.Location = New System.Drawing.Point(79, 259)
        Me.txtPrecio.MaxLength = 15
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(82, 20)
        Me.txtPrecio.TabIndex = 62
        Me.txtPrecio.Text = "$0.00"
        Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX11.ForeColor = System.Drawing.Color.Salmon
        Me.LabelX11.Location = New System.Drawing.Point(34, 259)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(45, 21)
        Me.LabelX11.TabIndex = 61
        Me.LabelX11.Text = "*Precio:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtMargen
        '
        Me.txtMargen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtMargen.Border.Class = "TextBoxBorder"
        Me.txtMargen.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtMargen.ForeColor = System.Drawing.Color.Black
        Me.txtMargen.Location = New System.Drawing.Point(79, 232)
        Me.txtMargen.MaxLength = 8
        Me.txtMargen.Name = "txtMargen"
        Me.txtMargen.Size = New System.Drawing.Size(82, 20)
        Me.txtMargen.TabIndex = 59
        Me.txtMargen.Text = "0.00"
        Me.txtMargen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX9.Location = New System.Drawing.Point(37, 233)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(42, 20)
        Me.LabelX9.TabIndex = 58
        Me.LabelX9.Text = "Márgen:"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCosto
        '
        Me.txtCosto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCosto.Border.Class = "TextBoxBorder"
        Me.txtCosto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtCosto.ForeColor = System.Drawing.Color.Black
        Me.txtCosto.Location = New System.Drawing.Point(79, 205)
        Me.txtCosto.MaxLength = 15
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.Size = New System.Drawing.Size(82, 20)
        Me.txtCosto.TabIndex = 57
        Me.txtCosto.Text = "$0.00"
        Me.txtCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX8.ForeColor = System.Drawing.Color.Salmon
        Me.LabelX8.Location = New System.Drawing.Point(33, 203)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(46, 23)
        Me.LabelX8.TabIndex = 56
        Me.LabelX8.Text = "*Costo:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX7.ForeColor = System.Drawing.Color.Salmon
        Me.LabelX7.Location = New System.Drawing.Point(23, 179)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(56, 20)
        Me.LabelX7.TabIndex = 54
        Me.LabelX7.Text = "*Unidad:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxTipo
        '
        Me.cbxTipo.DisplayMember = "Text"
        Me.cbxTipo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo.FormattingEnabled = True
        Me.cbxTipo.ItemHeight = 16
        Me.cbxTipo.Location = New System.Drawing.Point(79, 151)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(157, 22)
        Me.cbxTipo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxTipo.TabIndex = 53
        '
        'lblPersona
        '
        Me.lblPersona.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.lblPersona.ForeColor = System.Drawing.Color.Salmon
        Me.lblPersona.Location = New System.Drawing.Point(34, 149)
        Me.lblPersona.Name = "lblPersona"
        Me.lblPersona.Size = New System.Drawing.Size(45, 23)
        Me.lblPersona.TabIndex = 52
        Me.lblPersona.Text = "*Tipo:"
        Me.lblPersona.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'labelX2
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.labelX2.ForeColor = System.Drawing.Color.Salmon
        Me.labelX2.Location = New System.Drawing.Point(4, 75)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(75, 20)
        Me.labelX2.TabIndex = 50
        Me.labelX2.Text = "*Descripción:"
        Me.labelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtDescripcion.Border.Class = "TextBoxBorder"
        Me.txtDescripcion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtDescripcion.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Location = New System.Drawing.Point(79, 77)
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(351, 68)
        Me.txtDescripcion.TabIndex = 51
        '
        'lblNombre
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.lblNombre.ForeColor = System.Drawing.Color.Salmon
        Me.lblNombre.Location = New System.Drawing.Point(18, 49)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(61, 20)
        Me.lblNombre.TabIndex = 48
        Me.lblNombre.Text = "*Código:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCodigo
        '
        Me.txtCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCodigo.Border.Class = "TextBoxBorder"
        Me.txtCodigo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtCodigo.ForeColor = System.Drawing.Color.Black
        Me.txtCodigo.Location = New System.Drawing.Point(79, 50)
        Me.txtCodigo.MaxLength = 25
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo.TabIndex = 49
        '
        'txtCodigoProveedor
        '
        Me.txtCodigoProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigoProveedor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCodigoProveedor.Border.Class = "TextBoxBorder"
        Me.txtCodigoProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtCodigoProveedor.ForeColor = System.Drawing.Color.Black
        Me.txtCodigoProveedor.Location = New System.Drawing.Point(285, 51)
        Me.txtCodigoProveedor.MaxLength = 25
        Me.txtCodigoProveedor.Name = "txtCodigoProveedor"
        Me.txtCodigoProveedor.Size = New System.Drawing.Size(145, 20)
        Me.txtCodigoProveedor.TabIndex = 49
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX4.ForeColor = System.Drawing.Color.Salmon
        Me.LabelX4.Location = New System.Drawing.Point(180, 50)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(105, 20)
        Me.LabelX4.TabIndex = 48
        Me.LabelX4.Text = "*Código proveedor:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnInsertar
        '
        Me.btnInsertar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnInsertar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsertar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnInsertar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnInsertar.Location = New System.Drawing.Point(342, 349)
        Me.btnInsertar.Name = "btnInsertar"
        Me.btnInsertar.Size = New System.Drawing.Size(88, 29)
        Me.btnInsertar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnInsertar.TabIndex = 69
        Me.btnInsertar.Text = "Insertar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(12, 11)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(370, 32)
        Me.labelX5.TabIndex = 70
        Me.labelX5.Text = "Insertar Producto"
        '
        'btnIgnorar
        '
        Me.btnIgnorar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnIgnorar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIgnorar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnIgnorar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnIgnorar.Location = New System.Drawing.Point(248, 349)
        Me.btnIgnorar.Name = "btnIgnorar"
        Me.btnIgnorar.Size = New System.Drawing.Size(88, 29)
        Me.btnIgnorar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnIgnorar.TabIndex = 71
        Me.btnIgnorar.Text = "Ignorar"
        '
        'frmProductoNuevo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 390)
        Me.Controls.Add(Me.btnIgnorar)
        Me.Controls.Add(Me.labelX5)
        Me.Controls.Add(Me.btnInsertar)
        Me.Controls.Add(Me.txtCodigoProveedor)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtCodigoDeBarras)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.pbImagen)
        Me.Controls.Add(Me.btnEImagen)
        Me.Controls.Add(Me.cbxUnidad)
        Me.Controls.Add(Me.txtArchivoImagen)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.txtPrecio)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.txtMargen)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.txtCosto)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.cbxTipo)
        Me.Controls.Add(Me.lblPersona)
        Me.Controls.Add(Me.labelX2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.txtCodigo)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(453, 300)
        Me.Name = "frmNuevoProductoProv"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos de nuevo producto"
        CType(Me.pbImagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCodigoDeBarras As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pbImagen As System.Windows.Forms.PictureBox
    Friend WithEvents btnEImagen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cbxUnidad As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents txtArchivoImagen As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPrecio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMargen As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCosto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxTipo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblPersona As DevComponents.DotNetBar.LabelX
    Private WithEvents labelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCodigoProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Private WithEvents btnInsertar As DevComponents.DotNetBar.ButtonX
    Private WithEvents labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescripcion As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents btnIgnorar As DevComponents.DotNetBar.ButtonX

End Class
