Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductoNuevoControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.txtCodigoDeBarras = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.pbImagen = New System.Windows.Forms.PictureBox
        Me.btnEImagen = New DevComponents.DotNetBar.ButtonX
        Me.cbxUnidad = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboItem1 = New DevComponents.Editors.ComboItem
        Me.ComboItem2 = New DevComponents.Editors.ComboItem
        Me.ComboItem3 = New DevComponents.Editors.ComboItem
        Me.ComboItem4 = New DevComponents.Editors.ComboItem
        Me.ComboItem5 = New DevComponents.Editors.ComboItem
        Me.ComboItem6 = New DevComponents.Editors.ComboItem
        Me.ComboItem7 = New DevComponents.Editors.ComboItem
        Me.ComboItem8 = New DevComponents.Editors.ComboItem
        Me.ComboItem10 = New DevComponents.Editors.ComboItem
        Me.ComboItem9 = New DevComponents.Editors.ComboItem
        Me.txtArchivoImagen = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.txtPrecio = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.txtMargen = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.txtCosto = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.cbxTipo = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.lblPersona = New DevComponents.DotNetBar.LabelX
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX
        Me.btnGuardarYAgregar = New DevComponents.DotNetBar.ButtonX
        Me.saveButton = New DevComponents.DotNetBar.ButtonX
        Me.labelX5 = New DevComponents.DotNetBar.LabelX
        Me.labelX2 = New DevComponents.DotNetBar.LabelX
        Me.txtDescripcion = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.lblNombre = New DevComponents.DotNetBar.LabelX
        Me.txtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.panelEx1.SuspendLayout()
        CType(Me.pbImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.LabelX18)
        Me.panelEx1.Controls.Add(Me.LabelX3)
        Me.panelEx1.Controls.Add(Me.txtCodigoDeBarras)
        Me.panelEx1.Controls.Add(Me.LabelX1)
        Me.panelEx1.Controls.Add(Me.pbImagen)
        Me.panelEx1.Controls.Add(Me.btnEImagen)
        Me.panelEx1.Controls.Add(Me.cbxUnidad)
        Me.panelEx1.Controls.Add(Me.txtArchivoImagen)
        Me.panelEx1.Controls.Add(Me.LabelX13)
        Me.panelEx1.Controls.Add(Me.txtPrecio)
        Me.panelEx1.Controls.Add(Me.LabelX11)
        Me.panelEx1.Controls.Add(Me.txtMargen)
        Me.panelEx1.Controls.Add(Me.LabelX9)
        Me.panelEx1.Controls.Add(Me.txtCosto)
        Me.panelEx1.Controls.Add(Me.LabelX8)
        Me.panelEx1.Controls.Add(Me.LabelX7)
        Me.panelEx1.Controls.Add(Me.cbxTipo)
        Me.panelEx1.Controls.Add(Me.lblPersona)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.btnGuardarYAgregar)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Controls.Add(Me.labelX2)
        Me.panelEx1.Controls.Add(Me.txtDescripcion)
        Me.panelEx1.Controls.Add(Me.lblNombre)
        Me.panelEx1.Controls.Add(Me.txtCodigo)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(500, 450)
        '
        '
        '
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'LabelX18
        '
        Me.LabelX18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX18.Location = New System.Drawing.Point(18, 360)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(437, 20)
        Me.LabelX18.TabIndex = 48
        Me.LabelX18.Text = "Los campos marcados con un asterisco (*) son obligatorios"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(191, 250)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(25, 23)
        Me.LabelX3.TabIndex = 13
        Me.LabelX3.Text = "%"
        '
        'txtCodigoDeBarras
        '
        Me.txtCodigoDeBarras.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCodigoDeBarras.Border.Class = "TextBoxBorder"
        Me.txtCodigoDeBarras.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodigoDeBarras.ForeColor = System.Drawing.Color.Black
        Me.txtCodigoDeBarras.Location = New System.Drawing.Point(104, 304)
        Me.txtCodigoDeBarras.MaxLength = 15
        Me.txtCodigoDeBarras.Name = "txtCodigoDeBarras"
        Me.txtCodigoDeBarras.Size = New System.Drawing.Size(157, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCodigoDeBarras, New DevComponents.DotNetBar.SuperTooltipInfo("Código de barras del producto", "", "Esta opción es utilizada para el Punto de venta al momento de ingresar artículos." & _
                        " En esta versión no está disponible.", My.Resources.Resources.Barcode32, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtCodigoDeBarras.TabIndex = 17
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(7, 303)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(95, 23)
        Me.LabelX1.TabIndex = 16
        Me.LabelX1.Text = "Código barras:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'pbImagen
        '
        Me.pbImagen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbImagen.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbImagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbImagen.Location = New System.Drawing.Point(294, 169)
        Me.pbImagen.Name = "pbImagen"
        Me.pbImagen.Size = New System.Drawing.Size(161, 157)
        Me.pbImagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbImagen.TabIndex = 47
        Me.pbImagen.TabStop = False
        '
        'btnEImagen
        '
        Me.btnEImagen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEImagen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEImagen.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnEImagen.Location = New System.Drawing.Point(424, 331)
        Me.btnEImagen.Name = "btnEImagen"
        Me.btnEImagen.Size = New System.Drawing.Size(31, 23)
        Me.btnEImagen.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnEImagen.TabIndex = 20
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
        Me.cbxUnidad.Location = New System.Drawing.Point(104, 195)
        Me.cbxUnidad.Name = "cbxUnidad"
        Me.cbxUnidad.Size = New System.Drawing.Size(157, 22)
        Me.cbxUnidad.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cbxUnidad, New DevComponents.DotNetBar.SuperTooltipInfo("Es la unidad de medida del producto", "", "Es el tipo de unidad aplicada al producto o concepto. Para casos no conocidos o c" & _
                        "ompatibles, puede usar ""No aplica"".", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.cbxUnidad.TabIndex = 8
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
        Me.txtArchivoImagen.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtArchivoImagen.ForeColor = System.Drawing.Color.Black
        Me.txtArchivoImagen.Location = New System.Drawing.Point(104, 332)
        Me.txtArchivoImagen.MaxLength = 255
        Me.txtArchivoImagen.Name = "txtArchivoImagen"
        Me.txtArchivoImagen.ReadOnly = True
        Me.txtArchivoImagen.Size = New System.Drawing.Size(314, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtArchivoImagen, New DevComponents.DotNetBar.SuperTooltipInfo("Imágen del producto", "", "En versiones avanzadas se admite la inserción de una imágen por producto.", My.Resources.Resources.Imagen, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtArchivoImagen.TabIndex = 19
        '
        'LabelX13
        '
        Me.LabelX13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(7, 329)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(95, 23)
        Me.LabelX13.TabIndex = 18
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
        Me.txtPrecio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPrecio.ForeColor = System.Drawing.Color.Black
        Me.txtPrecio.Location = New System.Drawing.Point(104, 276)
        Me.txtPrecio.MaxLength = 15
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(82, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtPrecio, New DevComponents.DotNetBar.SuperTooltipInfo("Precio del producto", "", "El precio final para el cliente. Este es el precio de su producto visualizado en " & _
                        "la factura.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtPrecio.TabIndex = 15
        Me.txtPrecio.Text = "$0.00"
        Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.ForeColor = System.Drawing.Color.Salmon
        Me.LabelX11.Location = New System.Drawing.Point(7, 276)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(95, 21)
        Me.LabelX11.TabIndex = 14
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
        Me.txtMargen.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMargen.ForeColor = System.Drawing.Color.Black
        Me.txtMargen.Location = New System.Drawing.Point(104, 249)
        Me.txtMargen.MaxLength = 8
        Me.txtMargen.Name = "txtMargen"
        Me.txtMargen.Size = New System.Drawing.Size(82, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtMargen, New DevComponents.DotNetBar.SuperTooltipInfo("Márgen de ganancia del producto", "", "Es el porcentaje de ganancia entre el costo del producto y su precio.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtMargen.TabIndex = 12
        Me.txtMargen.Text = "0.00"
        Me.txtMargen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(7, 250)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(95, 20)
        Me.LabelX9.TabIndex = 11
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
        Me.txtCosto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCosto.ForeColor = System.Drawing.Color.Black
        Me.txtCosto.Location = New System.Drawing.Point(104, 222)
        Me.txtCosto.MaxLength = 15
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.Size = New System.Drawing.Size(82, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCosto, New DevComponents.DotNetBar.SuperTooltipInfo("Es el costo del producto", "", "Este campo es usado para calcular los márgenes de ganancias por producto. Este ca" & _
                        "mpo NO es visualizado en su factura.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtCosto.TabIndex = 10
        Me.txtCosto.Text = "$0.00"
        Me.txtCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.Color.Salmon
        Me.LabelX8.Location = New System.Drawing.Point(7, 220)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(95, 23)
        Me.LabelX8.TabIndex = 9
        Me.LabelX8.Text = "*Costo:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.Salmon
        Me.LabelX7.Location = New System.Drawing.Point(7, 196)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(95, 20)
        Me.LabelX7.TabIndex = 7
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
        Me.cbxTipo.Location = New System.Drawing.Point(104, 168)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(157, 22)
        Me.cbxTipo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cbxTipo, New DevComponents.DotNetBar.SuperTooltipInfo("Impuesto aplicado al producto.", "", "Es el impuesto que se aplicará automáticamente al producto o concepto.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.cbxTipo.TabIndex = 6
        '
        'lblPersona
        '
        Me.lblPersona.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPersona.ForeColor = System.Drawing.Color.Salmon
        Me.lblPersona.Location = New System.Drawing.Point(7, 166)
        Me.lblPersona.Name = "lblPersona"
        Me.lblPersona.Size = New System.Drawing.Size(95, 23)
        Me.lblPersona.TabIndex = 5
        Me.lblPersona.Text = "*Tipo:"
        Me.lblPersona.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(402, 409)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cancelButton.TabIndex = 22
        Me.cancelButton.Text = "Cancelar"
        '
        'btnGuardarYAgregar
        '
        Me.btnGuardarYAgregar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGuardarYAgregar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardarYAgregar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnGuardarYAgregar.Location = New System.Drawing.Point(214, 409)
        Me.btnGuardarYAgregar.Name = "btnGuardarYAgregar"
        Me.btnGuardarYAgregar.Size = New System.Drawing.Size(88, 29)
        Me.btnGuardarYAgregar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnGuardarYAgregar.TabIndex = 21
        Me.btnGuardarYAgregar.Text = "Guardar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.saveButton.Location = New System.Drawing.Point(308, 409)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.saveButton.TabIndex = 21
        Me.saveButton.Text = "Guardar y Salir"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(18, 28)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(183, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Nuevo Producto"
        '
        'labelX2
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX2.ForeColor = System.Drawing.Color.Salmon
        Me.labelX2.Location = New System.Drawing.Point(7, 92)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(95, 20)
        Me.labelX2.TabIndex = 3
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
        Me.txtDescripcion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDescripcion.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Location = New System.Drawing.Point(104, 94)
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(351, 68)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtDescripcion, New DevComponents.DotNetBar.SuperTooltipInfo("Descripción detallada del producto o concepto", "", "Puede incluir una descripción de hasta 100 carácteres que haga referencia al prod" & _
                        "ucto o concepto.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtDescripcion.TabIndex = 4
        '
        'lblNombre
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.ForeColor = System.Drawing.Color.Salmon
        Me.lblNombre.Location = New System.Drawing.Point(7, 66)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(95, 20)
        Me.lblNombre.TabIndex = 1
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
        Me.txtCodigo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodigo.ForeColor = System.Drawing.Color.Black
        Me.txtCodigo.Location = New System.Drawing.Point(104, 67)
        Me.txtCodigo.MaxLength = 25
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(227, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCodigo, New DevComponents.DotNetBar.SuperTooltipInfo("Código del producto", "", "Es un identificador corto del producto o concepto." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este código le sir" & _
                        "ve para referenciarlo en su factura de forma rápida y cargar sus datos.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtCodigo.TabIndex = 2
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
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'ProductoNuevoControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(500, 450)
        Me.Name = "ProductControl"
        Me.Size = New System.Drawing.Size(500, 450)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.pbImagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Private labelX2 As DevComponents.DotNetBar.LabelX
    Private txtDescripcion As DevComponents.DotNetBar.Controls.TextBoxX
    Private lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxTipo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblPersona As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCosto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPrecio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMargen As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtArchivoImagen As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents cbxUnidad As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnEImagen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pbImagen As System.Windows.Forms.PictureBox
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents txtCodigoDeBarras As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents txtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Private WithEvents btnGuardarYAgregar As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
