Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectorControl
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
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConnectorControl))
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnConfigurar = New DevComponents.DotNetBar.ButtonX()
        Me.chbSeguridadIntegrada = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnProbar = New DevComponents.DotNetBar.ButtonX()
        Me.pbxLogo = New System.Windows.Forms.PictureBox()
        Me.btnDBAcces = New DevComponents.DotNetBar.ButtonX()
        Me.cbxTipoConexion = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.itemSQL = New DevComponents.Editors.ComboItem()
        Me.itemMySQL = New DevComponents.Editors.ComboItem()
        Me.itemOleDB = New DevComponents.Editors.ComboItem()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxTipo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.itemCliente = New DevComponents.Editors.ComboItem()
        Me.itemInterno = New DevComponents.Editors.ComboItem()
        Me.txtRutaBD = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblRutaBD = New DevComponents.DotNetBar.LabelX()
        Me.txtContrasena = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtServidor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtUsuario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtBaseDeDatos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblTelefono = New DevComponents.DotNetBar.LabelX()
        Me.lblPersona = New DevComponents.DotNetBar.LabelX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.labelX2 = New DevComponents.DotNetBar.LabelX()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.imlLogos = New System.Windows.Forms.ImageList(Me.components)
        Me.panelEx1.SuspendLayout()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.panelEx1.Controls.Add(Me.btnConfigurar)
        Me.panelEx1.Controls.Add(Me.chbSeguridadIntegrada)
        Me.panelEx1.Controls.Add(Me.btnProbar)
        Me.panelEx1.Controls.Add(Me.pbxLogo)
        Me.panelEx1.Controls.Add(Me.btnDBAcces)
        Me.panelEx1.Controls.Add(Me.cbxTipoConexion)
        Me.panelEx1.Controls.Add(Me.cbxEmpresa)
        Me.panelEx1.Controls.Add(Me.cbxTipo)
        Me.panelEx1.Controls.Add(Me.txtRutaBD)
        Me.panelEx1.Controls.Add(Me.lblRutaBD)
        Me.panelEx1.Controls.Add(Me.txtContrasena)
        Me.panelEx1.Controls.Add(Me.LabelX8)
        Me.panelEx1.Controls.Add(Me.txtServidor)
        Me.panelEx1.Controls.Add(Me.LabelX7)
        Me.panelEx1.Controls.Add(Me.txtUsuario)
        Me.panelEx1.Controls.Add(Me.LabelX6)
        Me.panelEx1.Controls.Add(Me.txtBaseDeDatos)
        Me.panelEx1.Controls.Add(Me.lblTelefono)
        Me.panelEx1.Controls.Add(Me.lblPersona)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Controls.Add(Me.labelX2)
        Me.panelEx1.Controls.Add(Me.lblNombre)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(500, 400)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'btnConfigurar
        '
        Me.btnConfigurar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnConfigurar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnConfigurar.Enabled = False
        Me.btnConfigurar.Location = New System.Drawing.Point(73, 340)
        Me.btnConfigurar.Name = "btnConfigurar"
        Me.btnConfigurar.Size = New System.Drawing.Size(88, 29)
        Me.btnConfigurar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnConfigurar.TabIndex = 19
        Me.btnConfigurar.Text = "&Configurar"
        '
        'chbSeguridadIntegrada
        '
        Me.chbSeguridadIntegrada.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbSeguridadIntegrada.Location = New System.Drawing.Point(274, 172)
        Me.chbSeguridadIntegrada.Name = "chbSeguridadIntegrada"
        Me.chbSeguridadIntegrada.Size = New System.Drawing.Size(100, 77)
        Me.chbSeguridadIntegrada.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.chbSeguridadIntegrada.TabIndex = 13
        Me.chbSeguridadIntegrada.Text = "¿Seguridad Integrada?"
        '
        'btnProbar
        '
        Me.btnProbar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnProbar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnProbar.Location = New System.Drawing.Point(167, 340)
        Me.btnProbar.Name = "btnProbar"
        Me.btnProbar.Size = New System.Drawing.Size(88, 29)
        Me.btnProbar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnProbar.TabIndex = 20
        Me.btnProbar.Text = "&Probar"
        '
        'pbxLogo
        '
        Me.pbxLogo.Image = Global.My.Resources.Resources.BaseDeDatos
        Me.pbxLogo.Location = New System.Drawing.Point(345, 46)
        Me.pbxLogo.Name = "pbxLogo"
        Me.pbxLogo.Size = New System.Drawing.Size(120, 120)
        Me.pbxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxLogo.TabIndex = 59
        Me.pbxLogo.TabStop = False
        '
        'btnDBAcces
        '
        Me.btnDBAcces.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDBAcces.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDBAcces.Location = New System.Drawing.Point(434, 255)
        Me.btnDBAcces.Name = "btnDBAcces"
        Me.btnDBAcces.Size = New System.Drawing.Size(31, 23)
        Me.btnDBAcces.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnDBAcces.TabIndex = 18
        Me.btnDBAcces.Text = "..."
        Me.btnDBAcces.Visible = False
        '
        'cbxTipoConexion
        '
        Me.cbxTipoConexion.DisplayMember = "Text"
        Me.cbxTipoConexion.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipoConexion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoConexion.FormattingEnabled = True
        Me.cbxTipoConexion.ItemHeight = 16
        Me.cbxTipoConexion.Items.AddRange(New Object() {Me.itemSQL, Me.itemMySQL, Me.itemOleDB})
        Me.cbxTipoConexion.Location = New System.Drawing.Point(98, 115)
        Me.cbxTipoConexion.Name = "cbxTipoConexion"
        Me.cbxTipoConexion.Size = New System.Drawing.Size(170, 22)
        Me.cbxTipoConexion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxTipoConexion.TabIndex = 6
        '
        'itemSQL
        '
        Me.itemSQL.Text = "SQL Server"
        '
        'itemMySQL
        '
        Me.itemMySQL.Text = "My SQL"
        '
        'itemOleDB
        '
        Me.itemOleDB.Text = "Ole DB (Access)"
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(98, 88)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(170, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxEmpresa.TabIndex = 4
        '
        'cbxTipo
        '
        Me.cbxTipo.DisplayMember = "Text"
        Me.cbxTipo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo.FormattingEnabled = True
        Me.cbxTipo.ItemHeight = 16
        Me.cbxTipo.Items.AddRange(New Object() {Me.itemCliente, Me.itemInterno})
        Me.cbxTipo.Location = New System.Drawing.Point(98, 60)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(170, 22)
        Me.cbxTipo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxTipo.TabIndex = 2
        '
        'itemCliente
        '
        Me.itemCliente.Text = "Base de datos del cliente"
        '
        'itemInterno
        '
        Me.itemInterno.Text = "Base de datos interna"
        '
        'txtRutaBD
        '
        Me.txtRutaBD.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRutaBD.Border.Class = "TextBoxBorder"
        Me.txtRutaBD.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRutaBD.ForeColor = System.Drawing.Color.Black
        Me.txtRutaBD.Location = New System.Drawing.Point(98, 256)
        Me.txtRutaBD.Name = "txtRutaBD"
        Me.txtRutaBD.ReadOnly = True
        Me.txtRutaBD.Size = New System.Drawing.Size(330, 22)
        Me.txtRutaBD.TabIndex = 17
        Me.txtRutaBD.Visible = False
        '
        'lblRutaBD
        '
        Me.lblRutaBD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRutaBD.Location = New System.Drawing.Point(17, 253)
        Me.lblRutaBD.Name = "lblRutaBD"
        Me.lblRutaBD.Size = New System.Drawing.Size(75, 23)
        Me.lblRutaBD.TabIndex = 16
        Me.lblRutaBD.Text = "Ruta BD:"
        Me.lblRutaBD.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblRutaBD.Visible = False
        '
        'txtContrasena
        '
        Me.txtContrasena.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtContrasena.Border.Class = "TextBoxBorder"
        Me.txtContrasena.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasena.ForeColor = System.Drawing.Color.Black
        Me.txtContrasena.Location = New System.Drawing.Point(98, 228)
        Me.txtContrasena.MaxLength = 50
        Me.txtContrasena.Name = "txtContrasena"
        Me.txtContrasena.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasena.Size = New System.Drawing.Size(170, 22)
        Me.txtContrasena.TabIndex = 15
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(17, 227)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(75, 23)
        Me.LabelX8.TabIndex = 14
        Me.LabelX8.Text = "Contraseña:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtServidor
        '
        Me.txtServidor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtServidor.Border.Class = "TextBoxBorder"
        Me.txtServidor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtServidor.ForeColor = System.Drawing.Color.Black
        Me.txtServidor.Location = New System.Drawing.Point(98, 144)
        Me.txtServidor.MaxLength = 50
        Me.txtServidor.Name = "txtServidor"
        Me.txtServidor.Size = New System.Drawing.Size(170, 22)
        Me.txtServidor.TabIndex = 8
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(17, 143)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(75, 23)
        Me.LabelX7.TabIndex = 7
        Me.LabelX7.Text = "Servidor:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtUsuario
        '
        Me.txtUsuario.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtUsuario.Border.Class = "TextBoxBorder"
        Me.txtUsuario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUsuario.ForeColor = System.Drawing.Color.Black
        Me.txtUsuario.Location = New System.Drawing.Point(98, 200)
        Me.txtUsuario.MaxLength = 50
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(121, 22)
        Me.txtUsuario.TabIndex = 12
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(17, 198)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(75, 23)
        Me.LabelX6.TabIndex = 11
        Me.LabelX6.Text = "Usuario:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtBaseDeDatos
        '
        Me.txtBaseDeDatos.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtBaseDeDatos.Border.Class = "TextBoxBorder"
        Me.txtBaseDeDatos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBaseDeDatos.ForeColor = System.Drawing.Color.Black
        Me.txtBaseDeDatos.Location = New System.Drawing.Point(98, 172)
        Me.txtBaseDeDatos.MaxLength = 50
        Me.txtBaseDeDatos.Name = "txtBaseDeDatos"
        Me.txtBaseDeDatos.Size = New System.Drawing.Size(170, 22)
        Me.txtBaseDeDatos.TabIndex = 10
        '
        'lblTelefono
        '
        Me.lblTelefono.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTelefono.Location = New System.Drawing.Point(17, 169)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(75, 23)
        Me.lblTelefono.TabIndex = 9
        Me.lblTelefono.Text = "Base de datos:"
        Me.lblTelefono.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblPersona
        '
        Me.lblPersona.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPersona.Location = New System.Drawing.Point(17, 114)
        Me.lblPersona.Name = "lblPersona"
        Me.lblPersona.Size = New System.Drawing.Size(75, 23)
        Me.lblPersona.TabIndex = 5
        Me.lblPersona.Text = "Conexión:"
        Me.lblPersona.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(355, 340)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cancelButton.TabIndex = 22
        Me.cancelButton.Text = "Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Location = New System.Drawing.Point(261, 340)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.saveButton.TabIndex = 21
        Me.saveButton.Text = "Guardar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(278, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Conector de base de datos"
        '
        'labelX2
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX2.Location = New System.Drawing.Point(17, 88)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(75, 20)
        Me.labelX2.TabIndex = 3
        Me.labelX2.Text = "Empresa:"
        Me.labelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblNombre
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.Location = New System.Drawing.Point(17, 60)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(75, 20)
        Me.lblNombre.TabIndex = 1
        Me.lblNombre.Text = "Tipo:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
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
        'imlLogos
        '
        Me.imlLogos.ImageStream = CType(resources.GetObject("imlLogos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlLogos.TransparentColor = System.Drawing.Color.Transparent
        Me.imlLogos.Images.SetKeyName(0, "sql_server.jpg")
        Me.imlLogos.Images.SetKeyName(1, "mysql_logo.jpg")
        Me.imlLogos.Images.SetKeyName(2, "access_logo.jpg")
        '
        'ConnectorControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "ConnectorControl"
        Me.Size = New System.Drawing.Size(500, 400)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Private labelX2 As DevComponents.DotNetBar.LabelX
    Private lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPersona As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTelefono As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtBaseDeDatos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtServidor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtUsuario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtContrasena As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRutaBD As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblRutaBD As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents cbxTipo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents itemCliente As DevComponents.Editors.ComboItem
    Friend WithEvents itemInterno As DevComponents.Editors.ComboItem
    Friend WithEvents cbxTipoConexion As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents itemSQL As DevComponents.Editors.ComboItem
    Friend WithEvents itemMySQL As DevComponents.Editors.ComboItem
    Friend WithEvents itemOleDB As DevComponents.Editors.ComboItem
    Friend WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents btnDBAcces As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pbxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imlLogos As System.Windows.Forms.ImageList
    Friend WithEvents btnProbar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chbSeguridadIntegrada As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnConfigurar As DevComponents.DotNetBar.ButtonX

End Class
End Namespace
