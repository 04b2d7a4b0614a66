<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Page4
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.TileScript = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileManageUsers = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TilePermissions = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileChangeUser = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileSales = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileProfiles = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileImportBD = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileImportacionXmls = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileContabilidad = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TilePrinter = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.SuspendLayout()
        '
        'ItemPanel1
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
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.ItemSpacing = 6
        Me.ItemContainer1.MultiLine = True
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TileScript, Me.TileManageUsers, Me.TilePermissions, Me.TileChangeUser, Me.TileSales, Me.TileProfiles, Me.TileImportBD, Me.TileImportacionXmls, Me.TileContabilidad, Me.TilePrinter})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'TileScript
        '
        Me.TileScript.AutoRotateFramesInterval = 2000
        Me.TileScript.Image = Global.My.Resources.Resources.Script1
        Me.TileScript.Name = "TileScript"
        Me.TileScript.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileScript.SymbolColor = System.Drawing.Color.Empty
        Me.TileScript.Tag = "Herramienta avanzada para reparar problemas en el sistema. (Sólo soporte)"
        Me.TileScript.Text = "<font size=""+4"">Ejecutar<br/>script</font>"
        Me.TileScript.TileColor = CType(5, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileScript.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileScript.TitleText = "Sistema"
        '
        'TileManageUsers
        '
        Me.TileManageUsers.Image = Global.My.Resources.Resources.Users
        Me.TileManageUsers.Name = "TileManageUsers"
        Me.TileManageUsers.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileManageUsers.SymbolColor = System.Drawing.Color.Empty
        Me.TileManageUsers.Tag = "Administre sus usuarios y contraseñas de acceso al sistema."
        Me.TileManageUsers.Text = "<font size=""+4"">Administrar<br/>usuarios</font>"
        Me.TileManageUsers.TileColor = CType(4, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileManageUsers.TileStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.TileManageUsers.TileStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.TileManageUsers.TileStyle.BackColorGradientAngle = 45
        Me.TileManageUsers.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileManageUsers.TileStyle.PaddingBottom = 4
        Me.TileManageUsers.TileStyle.PaddingLeft = 4
        Me.TileManageUsers.TileStyle.PaddingRight = 4
        Me.TileManageUsers.TileStyle.PaddingTop = 4
        Me.TileManageUsers.TileStyle.TextColor = System.Drawing.Color.White
        Me.TileManageUsers.TitleText = "Seguridad"
        '
        'TilePermissions
        '
        Me.TilePermissions.Image = Global.My.Resources.Resources.Permisos1
        Me.TilePermissions.Name = "TilePermissions"
        Me.TilePermissions.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TilePermissions.SymbolColor = System.Drawing.Color.Empty
        Me.TilePermissions.Tag = "Determine los privilegios para cada tipo de usuario en su sistema."
        Me.TilePermissions.Text = "<font size=""+4"">Asignar<br/>permisos</font>"
        Me.TilePermissions.TileColor = CType(9, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TilePermissions.TileStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.TilePermissions.TileStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.TilePermissions.TileStyle.BackColorGradientAngle = 45
        Me.TilePermissions.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TilePermissions.TileStyle.PaddingBottom = 4
        Me.TilePermissions.TileStyle.PaddingLeft = 4
        Me.TilePermissions.TileStyle.PaddingRight = 4
        Me.TilePermissions.TileStyle.PaddingTop = 4
        Me.TilePermissions.TileStyle.TextColor = System.Drawing.Color.White
        Me.TilePermissions.TitleText = "Seguridad"
        '
        'TileChangeUser
        '
        Me.TileChangeUser.Image = Global.My.Resources.Resources.Login
        Me.TileChangeUser.Name = "TileChangeUser"
        Me.TileChangeUser.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileChangeUser.SymbolColor = System.Drawing.Color.Empty
        Me.TileChangeUser.Tag = "Cambie de cuenta de usuario en su sistema."
        Me.TileChangeUser.Text = "<font size=""+4"">Cambiar de<br/>usuario</font>"
        Me.TileChangeUser.TileColor = CType(14, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileChangeUser.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileChangeUser.TitleText = "Seguridad"
        '
        'TileSales
        '
        Me.TileSales.Image = Global.My.Resources.Resources.PointOfSale
        Me.TileSales.Name = "TileSales"
        Me.TileSales.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileSales.SymbolColor = System.Drawing.Color.Empty
        Me.TileSales.Tag = "Próximamente. Punto de venta."
        Me.TileSales.Text = "<font size=""+4"">Punto de<br/>venta</font>"
        Me.TileSales.TileColor = CType(0, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileSales.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileSales.TitleText = "Beta"
        '
        'TileProfiles
        '
        Me.TileProfiles.Image = Global.My.Resources.Resources.Profiles
        Me.TileProfiles.Name = "TileProfiles"
        Me.TileProfiles.SymbolColor = System.Drawing.Color.Empty
        Me.TileProfiles.Tag = "Administre los tipos de usuarios para su sistema."
        Me.TileProfiles.Text = "<font size=""+4"">Perfiles de<br/>usuario</font>"
        Me.TileProfiles.TileColor = CType(18, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileProfiles.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileProfiles.TitleText = "Seguridad"
        '
        'TileImportBD
        '
        Me.TileImportBD.Name = "TileImportBD"
        Me.TileImportBD.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileImportBD.Symbol = ChrW(&HF022)
        Me.TileImportBD.SymbolColor = System.Drawing.Color.Empty
        Me.TileImportBD.SymbolSize = 55.0!
        Me.TileImportBD.Tag = "Herramienta avanzada para importar información a su sistema de otras base de dato" & _
            "s compatibles. (Sólo soporte)"
        Me.TileImportBD.Text = "<font size=""+4"">Importar<br/>base de <br/>datos</font>"
        Me.TileImportBD.TileColor = CType(10, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileImportBD.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileImportBD.TitleText = "Sistema"
        '
        'TileImportacionXmls
        '
        Me.TileImportacionXmls.Name = "TileImportacionXmls"
        Me.TileImportacionXmls.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileImportacionXmls.Symbol = ChrW(&HF0A0)
        Me.TileImportacionXmls.SymbolColor = System.Drawing.Color.Empty
        Me.TileImportacionXmls.SymbolSize = 55.0!
        Me.TileImportacionXmls.Tag = "Herramienta avanzada para importar XMLs a su base de datos. (Sólo soporte)"
        Me.TileImportacionXmls.Text = "<font size=""+4"">Importar<br/>XMLs</font>"
        Me.TileImportacionXmls.TileColor = CType(1, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileImportacionXmls.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileImportacionXmls.TitleText = "Sistema"
        '
        'TileContabilidad
        '
        Me.TileContabilidad.Name = "TileContabilidad"
        Me.TileContabilidad.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileContabilidad.Symbol = ChrW(&HF0CE)
        Me.TileContabilidad.SymbolColor = System.Drawing.Color.Empty
        Me.TileContabilidad.SymbolSize = 55.0!
        Me.TileContabilidad.Tag = "Genere archivos de contabilidad electrónica a apartir de un archivo de texto o u" & _
            "n Excel."
        Me.TileContabilidad.Text = "<font size=""+4"">Generar<br/>contabilidad<br/>electrónica</font>"
        Me.TileContabilidad.TileColor = CType(8, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TileContabilidad.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileContabilidad.TitleText = "Contabilidad"
        '
        'TilePrinter
        '
        Me.TilePrinter.Image = Global.My.Resources.Resources.Printer
        Me.TilePrinter.Name = "TilePrinter"
        Me.TilePrinter.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TilePrinter.SymbolColor = System.Drawing.Color.Empty
        Me.TilePrinter.Tag = "Administre la configuración predeterminada de sus impresoras."
        Me.TilePrinter.Text = "<font size=""+4"">Configurar<br/>impresoras</font>"
        Me.TilePrinter.TileColor = CType(7, DevComponents.DotNetBar.Metro.eMetroTileColor)
        Me.TilePrinter.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TilePrinter.TitleText = "Configuración"
        '
        'Page4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.ItemPanel1)
        Me.Name = "Page4"
        Me.Size = New System.Drawing.Size(578, 296)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ItemPanel1 As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents TileScript As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileChangeUser As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileManageUsers As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TilePermissions As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileSales As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileProfiles As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileImportBD As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TilePrinter As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileContabilidad As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileImportacionXmls As DevComponents.DotNetBar.Metro.MetroTileItem

End Class
