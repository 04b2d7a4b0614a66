<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Page1
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.TileNewInvoice = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileLicense = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileNewClient = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileNewProduct = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileNewSupplier = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileCorte = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileNewInvoice33 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileConstructors = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileCartaPorte = New DevComponents.DotNetBar.Metro.MetroTileItem()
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
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TileNewInvoice, Me.TileLicense, Me.TileNewClient, Me.TileNewProduct, Me.TileNewSupplier, Me.TileCorte, Me.TileNewInvoice33, Me.TileConstructors, Me.TileCartaPorte})
        '
        '
        '
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'TileNewInvoice
        '
        Me.TileNewInvoice.Image = Global.My.Resources.Resources.Invoice
        Me.TileNewInvoice.Name = "TileNewInvoice"
        Me.TileNewInvoice.SymbolColor = System.Drawing.Color.Empty
        Me.TileNewInvoice.Tag = "En este módulo podrá generar  los principales tipos de comprobantes digitales."
        Me.TileNewInvoice.Text = "<font size=""+4"">Crear nuevo<br/>CFDI</font>"
        Me.TileNewInvoice.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Blue
        Me.TileNewInvoice.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileNewInvoice.TitleText = "Facturación CFDI"
        '
        'TileLicense
        '
        Me.TileLicense.Image = Global.My.Resources.Resources.TableReportt
        Me.TileLicense.Name = "TileLicense"
        Me.TileLicense.SymbolColor = System.Drawing.Color.Empty
        Me.TileLicense.Text = "<font size=""+4"">Agregar<br/>licencia</font>"
        Me.TileLicense.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.BlueAccent
        Me.TileLicense.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileLicense.TitleText = "Empresas"
        '
        'TileNewClient
        '
        Me.TileNewClient.Image = Global.My.Resources.Resources.contact
        Me.TileNewClient.Name = "TileNewClient"
        Me.TileNewClient.SymbolColor = System.Drawing.Color.Empty
        Me.TileNewClient.Tag = "En este módulo podrá agregar a su catálogo nuevos clientes."
        Me.TileNewClient.Text = "<font size=""+4"">Agregar<br/>cliente</font>"
        Me.TileNewClient.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.DarkRed
        Me.TileNewClient.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileNewClient.TitleText = "Clientes"
        '
        'TileNewProduct
        '
        Me.TileNewProduct.Image = Global.My.Resources.Resources.Product
        Me.TileNewProduct.ImageIndent = New System.Drawing.Point(6, 6)
        Me.TileNewProduct.Name = "TileNewProduct"
        Me.TileNewProduct.SymbolColor = System.Drawing.Color.Empty
        Me.TileNewProduct.Tag = "En este módulo podrá agregar a su catálogo nuevos conceptos o productos."
        Me.TileNewProduct.Text = "<font size=""+4"">Agregar<br/> producto</font>"
        Me.TileNewProduct.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Lime
        Me.TileNewProduct.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileNewProduct.TitleText = "Productos"
        '
        'TileNewSupplier
        '
        Me.TileNewSupplier.Image = Global.My.Resources.Resources.Proveedor
        Me.TileNewSupplier.Name = "TileNewSupplier"
        Me.TileNewSupplier.SymbolColor = System.Drawing.Color.Empty
        Me.TileNewSupplier.Tag = "Próximamente. Módulo para administrar proveedores."
        Me.TileNewSupplier.Text = "<font size=""+4"">Agregar<br/>proveedor</font>"
        Me.TileNewSupplier.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Teal
        Me.TileNewSupplier.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileNewSupplier.TitleText = "Proveedores"
        '
        'TileCorte
        '
        Me.TileCorte.Image = Global.My.Resources.Resources.MonthlyReport
        Me.TileCorte.Name = "TileCorte"
        Me.TileCorte.SymbolColor = System.Drawing.Color.Empty
        Me.TileCorte.Tag = "Genere reportes de sus facturas emitidas por día, semana, mes o un periodo en espe" & _
    "cífico."
        Me.TileCorte.Text = "<font size=""+4"">Cortes<br/>del día</font>"
        Me.TileCorte.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Purple
        Me.TileCorte.TileStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.TileCorte.TileStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.TileCorte.TileStyle.BackColorGradientAngle = 45
        Me.TileCorte.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileCorte.TileStyle.PaddingBottom = 4
        Me.TileCorte.TileStyle.PaddingLeft = 4
        Me.TileCorte.TileStyle.PaddingRight = 4
        Me.TileCorte.TileStyle.PaddingTop = 4
        Me.TileCorte.TileStyle.TextColor = System.Drawing.Color.White
        Me.TileCorte.TitleText = "Reportes"
        '
        'TileNewInvoice33
        '
        Me.TileNewInvoice33.Image = Global.My.Resources.Resources.download3
        Me.TileNewInvoice33.ImageIndent = New System.Drawing.Point(6, 6)
        Me.TileNewInvoice33.Name = "TileNewInvoice33"
        Me.TileNewInvoice33.Symbol = ChrW(&HF016)
        Me.TileNewInvoice33.SymbolColor = System.Drawing.Color.Empty
        Me.TileNewInvoice33.SymbolSize = 55.0!
        Me.TileNewInvoice33.Tag = "Generación de CFDI Versión 3.3"
        Me.TileNewInvoice33.Text = "<font size=""+4"">Crear nuevo<br/>CFDI 3.3</font>"
        Me.TileNewInvoice33.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Pink
        Me.TileNewInvoice33.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileNewInvoice33.TitleText = "CFDI"
        '
        'TileConstructors
        '
        Me.TileConstructors.Image = Global.My.Resources.Resources.ConstructorTile
        Me.TileConstructors.Name = "TileConstructors"
        Me.TileConstructors.SymbolColor = System.Drawing.Color.Empty
        Me.TileConstructors.Tag = "Módulo especial de facturación para empresas constructoras."
        Me.TileConstructors.Text = "<font size=""+4"">Constructores</font>"
        Me.TileConstructors.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Green
        Me.TileConstructors.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileConstructors.TitleText = "Facturación CFDI"
        '
        'TileCartaPorte
        '
        Me.TileCartaPorte.Image = Global.My.Resources.Resources.CartaPorteTile
        Me.TileCartaPorte.ImageIndent = New System.Drawing.Point(1, 1)
        Me.TileCartaPorte.Name = "TileCartaPorte"
        Me.TileCartaPorte.SymbolColor = System.Drawing.Color.Empty
        Me.TileCartaPorte.Tag = "Módulo especial de facturación para generar cartas porte."
        Me.TileCartaPorte.Text = "<font size=""+4"">Carta<br/>Porte</font>"
        Me.TileCartaPorte.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Orange
        Me.TileCartaPorte.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileCartaPorte.TitleText = "Facturación CFDI"
        '
        'Page1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.ItemPanel1)
        Me.Name = "Page1"
        Me.Size = New System.Drawing.Size(578, 296)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ItemPanel1 As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents TileNewClient As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileNewInvoice As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileNewSupplier As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileNewProduct As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileLicense As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileNewInvoice33 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileConstructors As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileCorte As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileCartaPorte As DevComponents.DotNetBar.Metro.MetroTileItem

End Class
