Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PermisosControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.PanelCFDI = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.treeCFDI = New DevComponents.AdvTree.AdvTree()
        Me.nodCFDIs = New DevComponents.AdvTree.Node()
        Me.nodCFDIConsulta = New DevComponents.AdvTree.Node()
        Me.nodCFDICreacion = New DevComponents.AdvTree.Node()
        Me.nodCFDIModificacion = New DevComponents.AdvTree.Node()
        Me.nodCFDICancelacion = New DevComponents.AdvTree.Node()
        Me.nodNomina = New DevComponents.AdvTree.Node()
        Me.nodNomConsulta = New DevComponents.AdvTree.Node()
        Me.nodNomCreacion = New DevComponents.AdvTree.Node()
        Me.nodNomModificacion = New DevComponents.AdvTree.Node()
        Me.nodNomBloqueo = New DevComponents.AdvTree.Node()
        Me.nodValidador = New DevComponents.AdvTree.Node()
        Me.nodCartaPorte = New DevComponents.AdvTree.Node()
        Me.nodConstructores = New DevComponents.AdvTree.Node()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.tabCFDI = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelCatalogos = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.treeCatalogos = New DevComponents.AdvTree.AdvTree()
        Me.nodEmpresas = New DevComponents.AdvTree.Node()
        Me.nodEmpConsulta = New DevComponents.AdvTree.Node()
        Me.nodEmpCreacion = New DevComponents.AdvTree.Node()
        Me.nodEmpModificacion = New DevComponents.AdvTree.Node()
        Me.nodEmpBloqueo = New DevComponents.AdvTree.Node()
        Me.nodClientes = New DevComponents.AdvTree.Node()
        Me.nodCliConsulta = New DevComponents.AdvTree.Node()
        Me.nodCliCreacion = New DevComponents.AdvTree.Node()
        Me.nodCliModificacion = New DevComponents.AdvTree.Node()
        Me.nodCliBloqueo = New DevComponents.AdvTree.Node()
        Me.nodProductos = New DevComponents.AdvTree.Node()
        Me.nodProdConsulta = New DevComponents.AdvTree.Node()
        Me.nodProdCreacion = New DevComponents.AdvTree.Node()
        Me.nodProdModificacion = New DevComponents.AdvTree.Node()
        Me.nodProdBloqueo = New DevComponents.AdvTree.Node()
        Me.nodProveedores = New DevComponents.AdvTree.Node()
        Me.nodProvConsulta = New DevComponents.AdvTree.Node()
        Me.nodProvCreacion = New DevComponents.AdvTree.Node()
        Me.nodProvModificacion = New DevComponents.AdvTree.Node()
        Me.nodProvBloqueo = New DevComponents.AdvTree.Node()
        Me.NodeConnector2 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle()
        Me.tabCatalogos = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelReportes = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.treeOtros = New DevComponents.AdvTree.AdvTree()
        Me.nodCortes = New DevComponents.AdvTree.Node()
        Me.nodCorDiario = New DevComponents.AdvTree.Node()
        Me.nodCorPersonalizado = New DevComponents.AdvTree.Node()
        Me.nodUtilerias = New DevComponents.AdvTree.Node()
        Me.nodUtilUsuarios = New DevComponents.AdvTree.Node()
        Me.nodUtilPermisos = New DevComponents.AdvTree.Node()
        Me.nodUtilPerfiles = New DevComponents.AdvTree.Node()
        Me.nodUtilImportar = New DevComponents.AdvTree.Node()
        Me.nodConfiguraciones = New DevComponents.AdvTree.Node()
        Me.NodeConnector3 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle3 = New DevComponents.DotNetBar.ElementStyle()
        Me.tabOtros = New DevComponents.DotNetBar.SuperTabItem()
        Me.chbTodosLosPermisos = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cbxUsuario = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.panelEx1.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.PanelCFDI.SuspendLayout()
        CType(Me.treeCFDI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCatalogos.SuspendLayout()
        CType(Me.treeCatalogos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelReportes.SuspendLayout()
        CType(Me.treeOtros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.Label1)
        Me.panelEx1.Controls.Add(Me.SuperTabControl1)
        Me.panelEx1.Controls.Add(Me.chbTodosLosPermisos)
        Me.panelEx1.Controls.Add(Me.cbxUsuario)
        Me.panelEx1.Controls.Add(Me.LabelX1)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(400, 482)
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
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 415)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(305, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "*Nota: Para aplicar cambios de forma correcta por favor reinicie la aplicación."
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuperTabControl1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.PanelCFDI)
        Me.SuperTabControl1.Controls.Add(Me.PanelReportes)
        Me.SuperTabControl1.Controls.Add(Me.PanelCatalogos)
        Me.SuperTabControl1.ForeColor = System.Drawing.Color.Black
        Me.SuperTabControl1.Location = New System.Drawing.Point(16, 77)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(363, 335)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTabControl1.TabHorizontalSpacing = 20
        Me.SuperTabControl1.TabIndex = 4
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabCFDI, Me.tabCatalogos, Me.tabOtros})
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'PanelCFDI
        '
        Me.PanelCFDI.Controls.Add(Me.treeCFDI)
        Me.PanelCFDI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCFDI.Location = New System.Drawing.Point(0, 27)
        Me.PanelCFDI.Name = "PanelCFDI"
        Me.PanelCFDI.Size = New System.Drawing.Size(363, 308)
        Me.PanelCFDI.TabIndex = 1
        Me.PanelCFDI.TabItem = Me.tabCFDI
        '
        'treeCFDI
        '
        Me.treeCFDI.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.treeCFDI.AllowDrop = True
        Me.treeCFDI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeCFDI.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.treeCFDI.BackgroundStyle.Class = "TreeBorderKey"
        Me.treeCFDI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.treeCFDI.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.treeCFDI.Location = New System.Drawing.Point(15, 17)
        Me.treeCFDI.Name = "treeCFDI"
        Me.treeCFDI.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodCFDIs, Me.nodNomina, Me.nodValidador, Me.nodCartaPorte, Me.nodConstructores})
        Me.treeCFDI.NodesConnector = Me.NodeConnector1
        Me.treeCFDI.NodeStyle = Me.ElementStyle1
        Me.treeCFDI.PathSeparator = ";"
        Me.treeCFDI.Size = New System.Drawing.Size(332, 274)
        Me.treeCFDI.Styles.Add(Me.ElementStyle1)
        Me.treeCFDI.TabIndex = 0
        Me.treeCFDI.Text = "AdvTree1"
        '
        'nodCFDIs
        '
        Me.nodCFDIs.CheckBoxVisible = True
        Me.nodCFDIs.Expanded = True
        Me.nodCFDIs.Name = "nodCFDIs"
        Me.nodCFDIs.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodCFDIConsulta, Me.nodCFDICreacion, Me.nodCFDIModificacion, Me.nodCFDICancelacion})
        Me.nodCFDIs.Text = "CFDI"
        '
        'nodCFDIConsulta
        '
        Me.nodCFDIConsulta.CheckBoxVisible = True
        Me.nodCFDIConsulta.Name = "nodCFDIConsulta"
        Me.nodCFDIConsulta.Text = "Consulta"
        '
        'nodCFDICreacion
        '
        Me.nodCFDICreacion.CheckBoxVisible = True
        Me.nodCFDICreacion.Name = "nodCFDICreacion"
        Me.nodCFDICreacion.Text = "Creación"
        '
        'nodCFDIModificacion
        '
        Me.nodCFDIModificacion.CheckBoxVisible = True
        Me.nodCFDIModificacion.Name = "nodCFDIModificacion"
        Me.nodCFDIModificacion.Text = "Catálogos CFDI"
        '
        'nodCFDICancelacion
        '
        Me.nodCFDICancelacion.CheckBoxVisible = True
        Me.nodCFDICancelacion.Name = "nodCFDICancelacion"
        Me.nodCFDICancelacion.Text = "Cancelación"
        '
        'nodNomina
        '
        Me.nodNomina.CheckBoxVisible = True
        Me.nodNomina.Expanded = True
        Me.nodNomina.Name = "nodNomina"
        Me.nodNomina.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodNomConsulta, Me.nodNomCreacion, Me.nodNomModificacion, Me.nodNomBloqueo})
        Me.nodNomina.Text = "Nómina"
        '
        'nodNomConsulta
        '
        Me.nodNomConsulta.CheckBoxVisible = True
        Me.nodNomConsulta.Name = "nodNomConsulta"
        Me.nodNomConsulta.Text = "Consulta de Empleados"
        '
        'nodNomCreacion
        '
        Me.nodNomCreacion.CheckBoxVisible = True
        Me.nodNomCreacion.Name = "nodNomCreacion"
        Me.nodNomCreacion.Text = "Creación de Nóminas y Empleados"
        '
        'nodNomModificacion
        '
        Me.nodNomModificacion.CheckBoxVisible = True
        Me.nodNomModificacion.Name = "nodNomModificacion"
        Me.nodNomModificacion.Text = "Modificación de Empleados"
        '
        'nodNomBloqueo
        '
        Me.nodNomBloqueo.CheckBoxVisible = True
        Me.nodNomBloqueo.Name = "nodNomBloqueo"
        Me.nodNomBloqueo.Text = "Bloqueo de Empleados"
        '
        'nodValidador
        '
        Me.nodValidador.CheckBoxVisible = True
        Me.nodValidador.Name = "nodValidador"
        Me.nodValidador.Text = "Validador de CFDIs"
        '
        'nodCartaPorte
        '
        Me.nodCartaPorte.CheckBoxVisible = True
        Me.nodCartaPorte.Name = "nodCartaPorte"
        Me.nodCartaPorte.Text = "Carta Porte"
        '
        'nodConstructores
        '
        Me.nodConstructores.CheckBoxVisible = True
        Me.nodConstructores.Name = "nodConstructores"
        Me.nodConstructores.Text = "Constructores"
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'tabCFDI
        '
        Me.tabCFDI.AttachedControl = Me.PanelCFDI
        Me.tabCFDI.GlobalItem = False
        Me.tabCFDI.Name = "tabCFDI"
        Me.tabCFDI.Text = "CFDIs"
        '
        'PanelCatalogos
        '
        Me.PanelCatalogos.Controls.Add(Me.treeCatalogos)
        Me.PanelCatalogos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCatalogos.Location = New System.Drawing.Point(0, 27)
        Me.PanelCatalogos.Name = "PanelCatalogos"
        Me.PanelCatalogos.Size = New System.Drawing.Size(363, 308)
        Me.PanelCatalogos.TabIndex = 0
        Me.PanelCatalogos.TabItem = Me.tabCatalogos
        '
        'treeCatalogos
        '
        Me.treeCatalogos.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.treeCatalogos.AllowDrop = True
        Me.treeCatalogos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeCatalogos.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.treeCatalogos.BackgroundStyle.Class = "TreeBorderKey"
        Me.treeCatalogos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.treeCatalogos.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.treeCatalogos.Location = New System.Drawing.Point(15, 17)
        Me.treeCatalogos.Name = "treeCatalogos"
        Me.treeCatalogos.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodEmpresas, Me.nodClientes, Me.nodProductos, Me.nodProveedores})
        Me.treeCatalogos.NodesConnector = Me.NodeConnector2
        Me.treeCatalogos.NodeStyle = Me.ElementStyle2
        Me.treeCatalogos.PathSeparator = ";"
        Me.treeCatalogos.Size = New System.Drawing.Size(332, 274)
        Me.treeCatalogos.Styles.Add(Me.ElementStyle2)
        Me.treeCatalogos.TabIndex = 1
        Me.treeCatalogos.Text = "AdvTree2"
        '
        'nodEmpresas
        '
        Me.nodEmpresas.CheckBoxVisible = True
        Me.nodEmpresas.Expanded = True
        Me.nodEmpresas.Name = "nodEmpresas"
        Me.nodEmpresas.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodEmpConsulta, Me.nodEmpCreacion, Me.nodEmpModificacion, Me.nodEmpBloqueo})
        Me.nodEmpresas.Text = "Empresas"
        '
        'nodEmpConsulta
        '
        Me.nodEmpConsulta.CheckBoxVisible = True
        Me.nodEmpConsulta.Name = "nodEmpConsulta"
        Me.nodEmpConsulta.Text = "Consulta"
        '
        'nodEmpCreacion
        '
        Me.nodEmpCreacion.CheckBoxVisible = True
        Me.nodEmpCreacion.Name = "nodEmpCreacion"
        Me.nodEmpCreacion.Text = "Creación"
        '
        'nodEmpModificacion
        '
        Me.nodEmpModificacion.CheckBoxVisible = True
        Me.nodEmpModificacion.Name = "nodEmpModificacion"
        Me.nodEmpModificacion.Text = "Modificación"
        '
        'nodEmpBloqueo
        '
        Me.nodEmpBloqueo.CheckBoxVisible = True
        Me.nodEmpBloqueo.Name = "nodEmpBloqueo"
        Me.nodEmpBloqueo.Text = "Remover (Para empresas sin facturación)"
        '
        'nodClientes
        '
        Me.nodClientes.CheckBoxVisible = True
        Me.nodClientes.Expanded = True
        Me.nodClientes.Name = "nodClientes"
        Me.nodClientes.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodCliConsulta, Me.nodCliCreacion, Me.nodCliModificacion, Me.nodCliBloqueo})
        Me.nodClientes.Text = "Clientes"
        '
        'nodCliConsulta
        '
        Me.nodCliConsulta.CheckBoxVisible = True
        Me.nodCliConsulta.Name = "nodCliConsulta"
        Me.nodCliConsulta.Text = "Consulta"
        '
        'nodCliCreacion
        '
        Me.nodCliCreacion.CheckBoxVisible = True
        Me.nodCliCreacion.Name = "nodCliCreacion"
        Me.nodCliCreacion.Text = "Creación"
        '
        'nodCliModificacion
        '
        Me.nodCliModificacion.CheckBoxVisible = True
        Me.nodCliModificacion.Name = "nodCliModificacion"
        Me.nodCliModificacion.Text = "Modificación"
        '
        'nodCliBloqueo
        '
        Me.nodCliBloqueo.CheckBoxVisible = True
        Me.nodCliBloqueo.Name = "nodCliBloqueo"
        Me.nodCliBloqueo.Text = "Bloqueo"
        '
        'nodProductos
        '
        Me.nodProductos.CheckBoxVisible = True
        Me.nodProductos.Expanded = True
        Me.nodProductos.Name = "nodProductos"
        Me.nodProductos.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodProdConsulta, Me.nodProdCreacion, Me.nodProdModificacion, Me.nodProdBloqueo})
        Me.nodProductos.Text = "Productos"
        '
        'nodProdConsulta
        '
        Me.nodProdConsulta.CheckBoxVisible = True
        Me.nodProdConsulta.Name = "nodProdConsulta"
        Me.nodProdConsulta.Text = "Consulta"
        '
        'nodProdCreacion
        '
        Me.nodProdCreacion.CheckBoxVisible = True
        Me.nodProdCreacion.Name = "nodProdCreacion"
        Me.nodProdCreacion.Text = "Creación"
        '
        'nodProdModificacion
        '
        Me.nodProdModificacion.CheckBoxVisible = True
        Me.nodProdModificacion.Name = "nodProdModificacion"
        Me.nodProdModificacion.Text = "Modificación"
        '
        'nodProdBloqueo
        '
        Me.nodProdBloqueo.CheckBoxVisible = True
        Me.nodProdBloqueo.Name = "nodProdBloqueo"
        Me.nodProdBloqueo.Text = "Bloqueo"
        '
        'nodProveedores
        '
        Me.nodProveedores.CheckBoxVisible = True
        Me.nodProveedores.Expanded = True
        Me.nodProveedores.Name = "nodProveedores"
        Me.nodProveedores.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodProvConsulta, Me.nodProvCreacion, Me.nodProvModificacion, Me.nodProvBloqueo})
        Me.nodProveedores.Text = "Proveedores"
        '
        'nodProvConsulta
        '
        Me.nodProvConsulta.CheckBoxVisible = True
        Me.nodProvConsulta.Name = "nodProvConsulta"
        Me.nodProvConsulta.Text = "Consulta"
        '
        'nodProvCreacion
        '
        Me.nodProvCreacion.CheckBoxVisible = True
        Me.nodProvCreacion.Name = "nodProvCreacion"
        Me.nodProvCreacion.Text = "Creación"
        '
        'nodProvModificacion
        '
        Me.nodProvModificacion.CheckBoxVisible = True
        Me.nodProvModificacion.Name = "nodProvModificacion"
        Me.nodProvModificacion.Text = "Modificación"
        '
        'nodProvBloqueo
        '
        Me.nodProvBloqueo.CheckBoxVisible = True
        Me.nodProvBloqueo.Name = "nodProvBloqueo"
        Me.nodProvBloqueo.Text = "Bloqueo"
        '
        'NodeConnector2
        '
        Me.NodeConnector2.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle2
        '
        Me.ElementStyle2.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle2.Name = "ElementStyle2"
        Me.ElementStyle2.TextColor = System.Drawing.SystemColors.ControlText
        '
        'tabCatalogos
        '
        Me.tabCatalogos.AttachedControl = Me.PanelCatalogos
        Me.tabCatalogos.GlobalItem = False
        Me.tabCatalogos.Name = "tabCatalogos"
        Me.tabCatalogos.Text = "Catálogos"
        '
        'PanelReportes
        '
        Me.PanelReportes.Controls.Add(Me.treeOtros)
        Me.PanelReportes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelReportes.Location = New System.Drawing.Point(0, 27)
        Me.PanelReportes.Name = "PanelReportes"
        Me.PanelReportes.Size = New System.Drawing.Size(363, 308)
        Me.PanelReportes.TabIndex = 0
        Me.PanelReportes.TabItem = Me.tabOtros
        '
        'treeOtros
        '
        Me.treeOtros.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.treeOtros.AllowDrop = True
        Me.treeOtros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeOtros.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.treeOtros.BackgroundStyle.Class = "TreeBorderKey"
        Me.treeOtros.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.treeOtros.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.treeOtros.Location = New System.Drawing.Point(15, 17)
        Me.treeOtros.Name = "treeOtros"
        Me.treeOtros.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodCortes, Me.nodUtilerias, Me.nodConfiguraciones})
        Me.treeOtros.NodesConnector = Me.NodeConnector3
        Me.treeOtros.NodeStyle = Me.ElementStyle3
        Me.treeOtros.PathSeparator = ";"
        Me.treeOtros.Size = New System.Drawing.Size(332, 274)
        Me.treeOtros.Styles.Add(Me.ElementStyle3)
        Me.treeOtros.TabIndex = 2
        Me.treeOtros.Text = "AdvTree2"
        '
        'nodCortes
        '
        Me.nodCortes.CheckBoxVisible = True
        Me.nodCortes.Expanded = True
        Me.nodCortes.Name = "nodCortes"
        Me.nodCortes.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodCorDiario, Me.nodCorPersonalizado})
        Me.nodCortes.Text = "Cortes"
        '
        'nodCorDiario
        '
        Me.nodCorDiario.CheckBoxVisible = True
        Me.nodCorDiario.Name = "nodCorDiario"
        Me.nodCorDiario.Text = "Diario"
        '
        'nodCorPersonalizado
        '
        Me.nodCorPersonalizado.CheckBoxVisible = True
        Me.nodCorPersonalizado.Name = "nodCorPersonalizado"
        Me.nodCorPersonalizado.Text = "Personalizados"
        '
        'nodUtilerias
        '
        Me.nodUtilerias.CheckBoxVisible = True
        Me.nodUtilerias.Expanded = True
        Me.nodUtilerias.Name = "nodUtilerias"
        Me.nodUtilerias.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodUtilUsuarios, Me.nodUtilPermisos, Me.nodUtilPerfiles, Me.nodUtilImportar})
        Me.nodUtilerias.Text = "Utilerias"
        '
        'nodUtilUsuarios
        '
        Me.nodUtilUsuarios.CheckBoxVisible = True
        Me.nodUtilUsuarios.Name = "nodUtilUsuarios"
        Me.nodUtilUsuarios.Text = "Administrar Usuarios"
        '
        'nodUtilPermisos
        '
        Me.nodUtilPermisos.CheckBoxVisible = True
        Me.nodUtilPermisos.Name = "nodUtilPermisos"
        Me.nodUtilPermisos.Text = "Permisos de usuario"
        '
        'nodUtilPerfiles
        '
        Me.nodUtilPerfiles.CheckBoxVisible = True
        Me.nodUtilPerfiles.Name = "nodUtilPerfiles"
        Me.nodUtilPerfiles.Text = "Perfiles de Usuario"
        '
        'nodUtilImportar
        '
        Me.nodUtilImportar.CheckBoxVisible = True
        Me.nodUtilImportar.Name = "nodUtilImportar"
        Me.nodUtilImportar.Text = "Importar Base de datos"
        '
        'nodConfiguraciones
        '
        Me.nodConfiguraciones.CheckBoxVisible = True
        Me.nodConfiguraciones.Name = "nodConfiguraciones"
        Me.nodConfiguraciones.Text = "Configuraciones avanzadas"
        '
        'NodeConnector3
        '
        Me.NodeConnector3.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle3
        '
        Me.ElementStyle3.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle3.Name = "ElementStyle3"
        Me.ElementStyle3.TextColor = System.Drawing.SystemColors.ControlText
        '
        'tabOtros
        '
        Me.tabOtros.AttachedControl = Me.PanelReportes
        Me.tabOtros.GlobalItem = False
        Me.tabOtros.Name = "tabOtros"
        Me.tabOtros.Text = "Otros"
        '
        'chbTodosLosPermisos
        '
        '
        '
        '
        Me.chbTodosLosPermisos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbTodosLosPermisos.Location = New System.Drawing.Point(236, 48)
        Me.chbTodosLosPermisos.Name = "chbTodosLosPermisos"
        Me.chbTodosLosPermisos.Size = New System.Drawing.Size(143, 23)
        Me.chbTodosLosPermisos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbTodosLosPermisos.TabIndex = 3
        Me.chbTodosLosPermisos.Text = "Todos los permisos"
        '
        'cbxUsuario
        '
        Me.cbxUsuario.DisplayMember = "Text"
        Me.cbxUsuario.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxUsuario.FormattingEnabled = True
        Me.cbxUsuario.ItemHeight = 16
        Me.cbxUsuario.Location = New System.Drawing.Point(51, 49)
        Me.cbxUsuario.Name = "cbxUsuario"
        Me.cbxUsuario.Size = New System.Drawing.Size(167, 22)
        Me.cbxUsuario.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxUsuario.TabIndex = 2
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(16, 49)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(29, 23)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "Tipo:"
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(291, 432)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cancelButton.TabIndex = 5
        Me.cancelButton.Text = "Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Location = New System.Drawing.Point(197, 432)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.saveButton.TabIndex = 4
        Me.saveButton.Text = "Guardar"
        '
        'labelX5
        '
        '
        '
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(297, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Asignar permisos del usuario"
        '
        'GalleryContainer2
        '
        '
        '
        '
        Me.GalleryContainer2.BackgroundStyle.Class = "RibbonFileMenuColumnTwoContainer"
        Me.GalleryContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GalleryContainer2.EnableGalleryPopup = False
        Me.GalleryContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.GalleryContainer2.MinimumSize = New System.Drawing.Size(180, 240)
        Me.GalleryContainer2.MultiLine = False
        Me.GalleryContainer2.Name = "GalleryContainer2"
        Me.GalleryContainer2.PopupUsesStandardScrollbars = False
        '
        '
        '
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
        'PermisosControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(400, 482)
        Me.Name = "PermisosControl"
        Me.Size = New System.Drawing.Size(400, 482)
        Me.panelEx1.ResumeLayout(False)
        Me.panelEx1.PerformLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.PanelCFDI.ResumeLayout(False)
        CType(Me.treeCFDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCatalogos.ResumeLayout(False)
        CType(Me.treeCatalogos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelReportes.ResumeLayout(False)
        CType(Me.treeOtros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents chbTodosLosPermisos As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cbxUsuario As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents PanelReportes As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabOtros As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PanelCatalogos As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabCatalogos As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PanelCFDI As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabCFDI As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents treeCFDI As DevComponents.AdvTree.AdvTree
    Friend WithEvents nodCFDIs As DevComponents.AdvTree.Node
    Friend WithEvents nodCFDIConsulta As DevComponents.AdvTree.Node
    Friend WithEvents nodCFDICreacion As DevComponents.AdvTree.Node
    Friend WithEvents nodCFDIModificacion As DevComponents.AdvTree.Node
    Friend WithEvents nodCFDICancelacion As DevComponents.AdvTree.Node
    Friend WithEvents nodNomina As DevComponents.AdvTree.Node
    Friend WithEvents nodNomConsulta As DevComponents.AdvTree.Node
    Friend WithEvents nodNomCreacion As DevComponents.AdvTree.Node
    Friend WithEvents nodNomModificacion As DevComponents.AdvTree.Node
    Friend WithEvents nodNomBloqueo As DevComponents.AdvTree.Node
    Friend WithEvents nodCartaPorte As DevComponents.AdvTree.Node
    Friend WithEvents nodConstructores As DevComponents.AdvTree.Node
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents treeCatalogos As DevComponents.AdvTree.AdvTree
    Friend WithEvents nodProductos As DevComponents.AdvTree.Node
    Friend WithEvents nodProdConsulta As DevComponents.AdvTree.Node
    Friend WithEvents nodProdCreacion As DevComponents.AdvTree.Node
    Friend WithEvents nodProdModificacion As DevComponents.AdvTree.Node
    Friend WithEvents nodProdBloqueo As DevComponents.AdvTree.Node
    Friend WithEvents nodClientes As DevComponents.AdvTree.Node
    Friend WithEvents nodCliConsulta As DevComponents.AdvTree.Node
    Friend WithEvents nodCliCreacion As DevComponents.AdvTree.Node
    Friend WithEvents nodCliModificacion As DevComponents.AdvTree.Node
    Friend WithEvents nodCliBloqueo As DevComponents.AdvTree.Node
    Friend WithEvents nodEmpresas As DevComponents.AdvTree.Node
    Friend WithEvents NodeConnector2 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle2 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents nodEmpConsulta As DevComponents.AdvTree.Node
    Friend WithEvents nodEmpCreacion As DevComponents.AdvTree.Node
    Friend WithEvents nodEmpModificacion As DevComponents.AdvTree.Node
    Friend WithEvents nodEmpBloqueo As DevComponents.AdvTree.Node
    Friend WithEvents treeOtros As DevComponents.AdvTree.AdvTree
    Friend WithEvents nodCortes As DevComponents.AdvTree.Node
    Friend WithEvents nodCorDiario As DevComponents.AdvTree.Node
    Friend WithEvents nodCorPersonalizado As DevComponents.AdvTree.Node
    Friend WithEvents nodUtilerias As DevComponents.AdvTree.Node
    Friend WithEvents nodUtilUsuarios As DevComponents.AdvTree.Node
    Friend WithEvents nodUtilPerfiles As DevComponents.AdvTree.Node
    Friend WithEvents nodUtilImportar As DevComponents.AdvTree.Node
    Friend WithEvents nodConfiguraciones As DevComponents.AdvTree.Node
    Friend WithEvents NodeConnector3 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle3 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nodValidador As DevComponents.AdvTree.Node
    Friend WithEvents nodProveedores As DevComponents.AdvTree.Node
    Friend WithEvents nodProvConsulta As DevComponents.AdvTree.Node
    Friend WithEvents nodProvCreacion As DevComponents.AdvTree.Node
    Friend WithEvents nodProvModificacion As DevComponents.AdvTree.Node
    Friend WithEvents nodProvBloqueo As DevComponents.AdvTree.Node
    Friend WithEvents nodUtilPermisos As DevComponents.AdvTree.Node
End Class
End Namespace
