<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Page2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Page2))
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.TileConfigureSMTP = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileRegimes = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileTypeProduct = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileImpuestosLocales = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileMetodosDePago = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TilePayConditions = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileTextCFDI = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileUnidadesMedida = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileVendodores = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem1 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem2 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem3 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem4 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.SuspendLayout()
        '
        'ItemPanel1
        '
        '
        '
        '
        Me.ItemPanel1.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel1.ContainerControlProcessDialogKey = True
        Me.ItemPanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.ItemPanel1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemPanel1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ItemPanel1.Location = New System.Drawing.Point(3, 3)
        Me.ItemPanel1.Name = "ItemPanel1"
        Me.ItemPanel1.Size = New System.Drawing.Size(572, 290)
        Me.ItemPanel1.TabIndex = 0
        Me.ItemPanel1.Text = "ItemPanel1"
        '
        'ItemContainer1
        '
        '
        '
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.ItemSpacing = 6
        Me.ItemContainer1.MultiLine = True
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TileConfigureSMTP, Me.TileRegimes, Me.TileTypeProduct, Me.TileImpuestosLocales, Me.TileMetodosDePago, Me.TilePayConditions, Me.TileTextCFDI, Me.TileUnidadesMedida, Me.TileVendodores})
        '
        '
        '
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'TileConfigureSMTP
        '
        Me.TileConfigureSMTP.Image = Global.My.Resources.Resources.Mail
        Me.TileConfigureSMTP.Name = "TileConfigureSMTP"
        Me.TileConfigureSMTP.SymbolColor = System.Drawing.Color.Empty
        Me.TileConfigureSMTP.Tag = "Configure el envío de sus facturas con su propia cuenta de correo electrónico."
        Me.TileConfigureSMTP.Text = "<font size=""+4"">Configurar<br/>envío por correo</font>"
        Me.TileConfigureSMTP.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Orange
        Me.TileConfigureSMTP.TileStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileConfigureSMTP.TileStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileConfigureSMTP.TileStyle.BackColorGradientAngle = 45
        Me.TileConfigureSMTP.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileConfigureSMTP.TileStyle.PaddingBottom = 4
        Me.TileConfigureSMTP.TileStyle.PaddingLeft = 4
        Me.TileConfigureSMTP.TileStyle.PaddingRight = 4
        Me.TileConfigureSMTP.TileStyle.PaddingTop = 4
        Me.TileConfigureSMTP.TileStyle.TextColor = System.Drawing.Color.White
        Me.TileConfigureSMTP.TitleText = "Configuración"
        '
        'TileRegimes
        '
        Me.TileRegimes.Image = CType(resources.GetObject("TileRegimes.Image"), System.Drawing.Image)
        Me.TileRegimes.Name = "TileRegimes"
        Me.TileRegimes.SymbolColor = System.Drawing.Color.Empty
        Me.TileRegimes.Tag = "Administre su catálogo de regímenes fiscales disponibles."
        Me.TileRegimes.Text = "<font size=""+4"">Regimenes<br/>fiscales</font>"
        Me.TileRegimes.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Violet
        Me.TileRegimes.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileRegimes.TitleText = "Configuración"
        '
        'TileTypeProduct
        '
        Me.TileTypeProduct.Image = Global.My.Resources.Resources.TypeProduct
        Me.TileTypeProduct.Name = "TileTypeProduct"
        Me.TileTypeProduct.SymbolColor = System.Drawing.Color.Empty
        Me.TileTypeProduct.Tag = "Administre su catálogo de impuestos predeterminados para sus productos."
        Me.TileTypeProduct.Text = "<font size=""+4"">Tipos de<br/>productos</font>"
        Me.TileTypeProduct.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Green
        Me.TileTypeProduct.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileTypeProduct.TitleText = "Productos"
        '
        'TileImpuestosLocales
        '
        Me.TileImpuestosLocales.Name = "TileImpuestosLocales"
        Me.TileImpuestosLocales.Symbol = ChrW(&HF080)
        Me.TileImpuestosLocales.SymbolColor = System.Drawing.Color.Empty
        Me.TileImpuestosLocales.SymbolSize = 55.0!
        Me.TileImpuestosLocales.Tag = "Administre su catálogo de impuestos locales."
        Me.TileImpuestosLocales.Text = "<font size=""+4"">Impuestos<br/>locales</font>"
        Me.TileImpuestosLocales.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.RoyalBlue
        Me.TileImpuestosLocales.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileImpuestosLocales.TitleText = "CFDI"
        '
        'TileMetodosDePago
        '
        Me.TileMetodosDePago.Image = Global.My.Resources.Resources.Charts
        Me.TileMetodosDePago.Name = "TileMetodosDePago"
        Me.TileMetodosDePago.SymbolColor = System.Drawing.Color.Empty
        Me.TileMetodosDePago.Tag = "Administre su catálogo de métodos de pago."
        Me.TileMetodosDePago.Text = "<font size=""+4"">Métodos<br/>de pago</font>"
        Me.TileMetodosDePago.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Red
        Me.TileMetodosDePago.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileMetodosDePago.TitleText = "CFDI"
        '
        'TilePayConditions
        '
        Me.TilePayConditions.Image = Global.My.Resources.Resources.Unpaid
        Me.TilePayConditions.Name = "TilePayConditions"
        Me.TilePayConditions.SymbolColor = System.Drawing.Color.Empty
        Me.TilePayConditions.Tag = "Administre su catálogo de condiciones de pago."
        Me.TilePayConditions.Text = "<font size=""+4"">Condiciones<br/>de pago</font>"
        Me.TilePayConditions.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Purple
        Me.TilePayConditions.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TilePayConditions.TitleText = "CFDI"
        '
        'TileTextCFDI
        '
        Me.TileTextCFDI.Image = Global.My.Resources.Resources.Leyendas
        Me.TileTextCFDI.Name = "TileTextCFDI"
        Me.TileTextCFDI.SymbolColor = System.Drawing.Color.Empty
        Me.TileTextCFDI.Tag = "Configure el aspecto y leyendas para sus comprobantes digitales."
        Me.TileTextCFDI.Text = "<font size=""+4"">Tipos de<br/>CFDI</font>"
        Me.TileTextCFDI.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Gray
        Me.TileTextCFDI.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileTextCFDI.TitleText = "CFDI"
        '
        'TileUnidadesMedida
        '
        Me.TileUnidadesMedida.Name = "TileUnidadesMedida"
        Me.TileUnidadesMedida.Symbol = ChrW(&HF0AE)
        Me.TileUnidadesMedida.SymbolColor = System.Drawing.Color.Empty
        Me.TileUnidadesMedida.SymbolSize = 53.0!
        Me.TileUnidadesMedida.Tag = "Administre su catálogo de unidades de medida."
        Me.TileUnidadesMedida.Text = "<font size=""+4"">Unidades <br/>de <br/>medida</font>"
        Me.TileUnidadesMedida.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Yellow
        Me.TileUnidadesMedida.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileUnidadesMedida.TitleText = "CFDI y Productos"
        '
        'TileVendodores
        '
        Me.TileVendodores.Name = "TileVendodores"
        Me.TileVendodores.Symbol = ChrW(&HF09D)
        Me.TileVendodores.SymbolColor = System.Drawing.Color.Empty
        Me.TileVendodores.SymbolSize = 53.0!
        Me.TileVendodores.Tag = "Administre su catálogo de vendedores disponibles para cada cliente."
        Me.TileVendodores.Text = "<font size=""+4"">Vendedores</font>"
        Me.TileVendodores.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Brown
        Me.TileVendodores.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileVendodores.TitleText = "CFDI y Clientes"
        '
        'MetroTileItem1
        '
        Me.MetroTileItem1.Image = Global.My.Resources.Resources.TypeProduct
        Me.MetroTileItem1.Name = "MetroTileItem1"
        Me.MetroTileItem1.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem1.Text = "<font size=""+4"">Tipo de<br/>productos</font>"
        Me.MetroTileItem1.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Green
        Me.MetroTileItem1.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTileItem1.TitleText = "Productos"
        '
        'MetroTileItem2
        '
        Me.MetroTileItem2.Image = Global.My.Resources.Resources.Charts
        Me.MetroTileItem2.Name = "MetroTileItem2"
        Me.MetroTileItem2.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem2.Text = "<font size=""+4"">Métodos<br/>de pago</font>"
        Me.MetroTileItem2.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Red
        Me.MetroTileItem2.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTileItem2.TitleText = "CFDI"
        '
        'MetroTileItem3
        '
        Me.MetroTileItem3.Image = Global.My.Resources.Resources.Charts
        Me.MetroTileItem3.Name = "MetroTileItem3"
        Me.MetroTileItem3.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem3.Text = "<font size=""+4"">Métodos<br/>de pago</font>"
        Me.MetroTileItem3.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Red
        Me.MetroTileItem3.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTileItem3.TitleText = "CFDI"
        '
        'MetroTileItem4
        '
        Me.MetroTileItem4.Image = Global.My.Resources.Resources.Unpaid
        Me.MetroTileItem4.Name = "MetroTileItem4"
        Me.MetroTileItem4.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem4.Text = "<font size=""+4"">Condiciones<br/>de pago</font>"
        Me.MetroTileItem4.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Purple
        Me.MetroTileItem4.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTileItem4.TitleText = "CFDI"
        '
        'Page2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.ItemPanel1)
        Me.Name = "Page2"
        Me.Size = New System.Drawing.Size(578, 296)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ItemPanel1 As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents TileConfigureSMTP As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileTextCFDI As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileRegimes As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileTypeProduct As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileMetodosDePago As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TilePayConditions As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem1 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem2 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem3 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem4 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileVendodores As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileUnidadesMedida As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileImpuestosLocales As DevComponents.DotNetBar.Metro.MetroTileItem
End Class
