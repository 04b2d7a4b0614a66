<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Page5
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
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.TileInicialSettings = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileManual = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileVideo = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileSupportTicket = New DevComponents.DotNetBar.Metro.MetroTileItem()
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
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TileInicialSettings, Me.TileManual, Me.TileVideo, Me.TileSupportTicket})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'TileInicialSettings
        '
        Me.TileInicialSettings.Image = Global.My.Resources.Resources.InicialSettings
        Me.TileInicialSettings.Name = "TileInicialSettings"
        Me.TileInicialSettings.SymbolColor = System.Drawing.Color.Empty
        Me.TileInicialSettings.Tag = "En este asistente podrá configurar paso a paso los datos de su empresa para pode" & _
            "r generar comprobantes."
        Me.TileInicialSettings.Text = "<font size=""+4"">Configuración<br/>inicial</font>"
        Me.TileInicialSettings.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Blue
        Me.TileInicialSettings.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileInicialSettings.TitleText = "Asistente"
        '
        'TileManual
        '
        Me.TileManual.Name = "TileManual"
        Me.TileManual.Symbol = ChrW(&HF059)
        Me.TileManual.SymbolColor = System.Drawing.Color.Empty
        Me.TileManual.SymbolSize = 55.0!
        Me.TileManual.Tag = "Consulte el manual de usuario del sistema."
        Me.TileManual.Text = "<font size=""+4"">Manual<br/>de usuario</font>"
        Me.TileManual.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.LimeGreen
        Me.TileManual.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileManual.TitleText = "Ayuda"
        '
        'TileVideo
        '
        Me.TileVideo.Name = "TileVideo"
        Me.TileVideo.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileVideo.Symbol = ChrW(&HF0AC)
        Me.TileVideo.SymbolColor = System.Drawing.Color.Empty
        Me.TileVideo.SymbolSize = 55.0!
        Me.TileVideo.Tag = "Visite el sitio web de soporte técnico y de información para encontrar ayudar."
        Me.TileVideo.Text = "<font size=""+4"">Centro de<br/>soporte<br/>online</font>"
        Me.TileVideo.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Purple
        Me.TileVideo.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileVideo.TitleText = "Ayuda"
        '
        'TileSupportTicket
        '
        Me.TileSupportTicket.Name = "TileSupportTicket"
        Me.TileSupportTicket.Symbol = ChrW(&HF003)
        Me.TileSupportTicket.SymbolColor = System.Drawing.Color.Empty
        Me.TileSupportTicket.SymbolSize = 55.0!
        Me.TileSupportTicket.Tag = "Envíenos una petición de soporte por algún problema o duda de su sistema."
        Me.TileSupportTicket.Text = "<font size=""+4"">Levantar <br/>ticket de<br/>soporte</font>"
        Me.TileSupportTicket.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.LightOrange
        Me.TileSupportTicket.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileSupportTicket.TitleText = "Ayuda"
        '
        'Page5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.ItemPanel1)
        Me.Name = "Page5"
        Me.Size = New System.Drawing.Size(578, 296)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ItemPanel1 As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents TileInicialSettings As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileManual As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileVideo As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileSupportTicket As DevComponents.DotNetBar.Metro.MetroTileItem

End Class
