<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Page3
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
        Me.TileNewNom = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileEmployee = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileRegimenEmp = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TilePercepciones = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileDeducciones = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileOtrospagos = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TilePeriodicidad = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileIncapacidades = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TilePuestos = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileDepartamentos = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.TileTipoJornadas = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.SuspendLayout()
        '
        'ItemPanel1
        '
        Me.ItemPanel1.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel1.ContainerControlProcessDialogKey = True
        Me.ItemPanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.ItemPanel1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemPanel1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.ItemPanel1.Location = New System.Drawing.Point(3, 3)
        Me.ItemPanel1.Name = "ItemPanel1"
        Me.ItemPanel1.Size = New System.Drawing.Size(572, 290)
        Me.ItemPanel1.TabIndex = 0
        Me.ItemPanel1.Text = "ItemPanel1"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.ItemSpacing = 4
        Me.ItemContainer1.MultiLine = True
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TileNewNom, Me.TileEmployee, Me.TileRegimenEmp, Me.TilePercepciones, Me.TileDeducciones, Me.TileOtrospagos, Me.TilePeriodicidad, Me.TileIncapacidades, Me.TilePuestos, Me.TileDepartamentos, Me.TileTipoJornadas})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'TileNewNom
        '
        Me.TileNewNom.Image = Global.My.Resources.Resources.Invoice
        Me.TileNewNom.Name = "TileNewNom"
        Me.TileNewNom.SymbolColor = System.Drawing.Color.Empty
        Me.TileNewNom.Tag = "En este módulo podrá generar recibos de nómina a sus empleados."
        Me.TileNewNom.Text = "<font size=""+4"">Nueva<br/>nómina</font>"
        Me.TileNewNom.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorAmber
        Me.TileNewNom.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileNewNom.TitleText = "Nómina"
        '
        'TileEmployee
        '
        Me.TileEmployee.Image = Global.My.Resources.Resources.Users
        Me.TileEmployee.Name = "TileEmployee"
        Me.TileEmployee.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileEmployee.SymbolColor = System.Drawing.Color.Empty
        Me.TileEmployee.Tag = "En este módulo podrá agregar a su catálogo nuevos empleados."
        Me.TileEmployee.Text = "<font size=""+4"">Agregar<br/>empleados</font>"
        Me.TileEmployee.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorGreenDark
        Me.TileEmployee.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileEmployee.TitleText = "Nómina"
        '
        'TileRegimenEmp
        '
        Me.TileRegimenEmp.Name = "TileRegimenEmp"
        Me.TileRegimenEmp.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileRegimenEmp.Symbol = ChrW(&HF0E3)
        Me.TileRegimenEmp.SymbolColor = System.Drawing.Color.Empty
        Me.TileRegimenEmp.SymbolSize = 55.0!
        Me.TileRegimenEmp.Tag = "Administre el catálogo de regímenes fiscales de sus empleados. (Catálogo oficial " & _
            "del SAT)"
        Me.TileRegimenEmp.Text = "<font size=""+2"">Catálogo<br/>régimen<br/>empleados</font>"
        Me.TileRegimenEmp.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorMaroon
        Me.TileRegimenEmp.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileRegimenEmp.TitleText = "Nómina"
        '
        'TilePercepciones
        '
        Me.TilePercepciones.Name = "TilePercepciones"
        Me.TilePercepciones.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TilePercepciones.Symbol = ChrW(&HF0A6)
        Me.TilePercepciones.SymbolColor = System.Drawing.Color.Empty
        Me.TilePercepciones.SymbolSize = 45.0!
        Me.TilePercepciones.Tag = "Administre el catálogo de percepciones para sus recibos de nómina. (Catálogo ofic" & _
            "ial del SAT)"
        Me.TilePercepciones.Text = "<font size=""+2"">Catálogo</font><br/>percepciones"
        Me.TilePercepciones.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorGold
        Me.TilePercepciones.TileSize = New System.Drawing.Size(134, 90)
        Me.TilePercepciones.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TilePercepciones.TitleText = "Nómina"
        '
        'TileDeducciones
        '
        Me.TileDeducciones.Image = Global.My.Resources.Resources.Unpaid
        Me.TileDeducciones.Name = "TileDeducciones"
        Me.TileDeducciones.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileDeducciones.Symbol = ChrW(&HF0A7)
        Me.TileDeducciones.SymbolColor = System.Drawing.Color.Empty
        Me.TileDeducciones.SymbolSize = 45.0!
        Me.TileDeducciones.Tag = "Administre el catálogo de deducciones para sus recibos de nómina. (Catálogo ofici" & _
            "al del SAT)"
        Me.TileDeducciones.Text = "<font size=""+2"">Catálogo</font><br/>deducciones"
        Me.TileDeducciones.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorRed
        Me.TileDeducciones.TileSize = New System.Drawing.Size(134, 90)
        Me.TileDeducciones.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileDeducciones.TitleText = "Nómina"
        '
        'TileOtrospagos
        '
        Me.TileOtrospagos.ImageIndent = New System.Drawing.Point(0, -2)
        Me.TileOtrospagos.Name = "TileOtrospagos"
        Me.TileOtrospagos.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileOtrospagos.Symbol = ChrW(&HF02D)
        Me.TileOtrospagos.SymbolColor = System.Drawing.Color.Empty
        Me.TileOtrospagos.SymbolSize = 45.0!
        Me.TileOtrospagos.Tag = "Administre el catálogo de otros pagos para sus empleados.)"
        Me.TileOtrospagos.Text = "<font size=""+2"">Catálogo<br/>de otros<br/>pagos</font>"
        Me.TileOtrospagos.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorBurntSienna
        Me.TileOtrospagos.TileSize = New System.Drawing.Size(134, 90)
        Me.TileOtrospagos.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileOtrospagos.TitleText = "Nómina"
        '
        'TilePeriodicidad
        '
        Me.TilePeriodicidad.Name = "TilePeriodicidad"
        Me.TilePeriodicidad.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TilePeriodicidad.Symbol = ChrW(&HF01E)
        Me.TilePeriodicidad.SymbolColor = System.Drawing.Color.Empty
        Me.TilePeriodicidad.SymbolSize = 45.0!
        Me.TilePeriodicidad.Tag = "Administre su catálogo de periodicidad de pagos para sus recibos de nómina."
        Me.TilePeriodicidad.Text = "<font size=""+2"">Catálogo</font><br/>periodicidad<br/>de pago"
        Me.TilePeriodicidad.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorOrangeRed
        Me.TilePeriodicidad.TileSize = New System.Drawing.Size(134, 90)
        Me.TilePeriodicidad.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TilePeriodicidad.TitleText = "Nómina"
        '
        'TileIncapacidades
        '
        Me.TileIncapacidades.Image = Global.My.Resources.Resources.Cruz_Roja
        Me.TileIncapacidades.Name = "TileIncapacidades"
        Me.TileIncapacidades.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileIncapacidades.Symbol = ChrW(&HF200)
        Me.TileIncapacidades.SymbolColor = System.Drawing.Color.Empty
        Me.TileIncapacidades.SymbolSize = 45.0!
        Me.TileIncapacidades.Tag = "Administre el catálogo de incapacidades aplicables como deducción en sus recibos " & _
            "de nómina. (Catálogo oficial del SAT)"
        Me.TileIncapacidades.Text = "<font size=""+2"">Catálogo<br/>de</font><br/>incapacidades"
        Me.TileIncapacidades.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorMagneta
        Me.TileIncapacidades.TileSize = New System.Drawing.Size(134, 90)
        Me.TileIncapacidades.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileIncapacidades.TitleText = "Nómina"
        '
        'TilePuestos
        '
        Me.TilePuestos.Image = Global.My.Resources.Resources.Unpaid
        Me.TilePuestos.Name = "TilePuestos"
        Me.TilePuestos.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TilePuestos.Symbol = ChrW(&HF007)
        Me.TilePuestos.SymbolColor = System.Drawing.Color.Empty
        Me.TilePuestos.SymbolSize = 45.0!
        Me.TilePuestos.Tag = "Administre su catálogo de puestos utilizados en su empresa."
        Me.TilePuestos.Text = "<font size=""+2"">Catálogo<br/>puestos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</font>"
        Me.TilePuestos.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorLightBlue
        Me.TilePuestos.TileSize = New System.Drawing.Size(134, 90)
        Me.TilePuestos.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TilePuestos.TitleText = "Nómina"
        '
        'TileDepartamentos
        '
        Me.TileDepartamentos.Image = Global.My.Resources.Resources.Empresa
        Me.TileDepartamentos.Name = "TileDepartamentos"
        Me.TileDepartamentos.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileDepartamentos.Symbol = ChrW(&HF0E8)
        Me.TileDepartamentos.SymbolColor = System.Drawing.Color.Empty
        Me.TileDepartamentos.SymbolSize = 45.0!
        Me.TileDepartamentos.Tag = "Administre su catálogo de los departamentos existentes en su empresa."
        Me.TileDepartamentos.Text = "<font size=""+2"">Catálogo<br/>deptos.</font>"
        Me.TileDepartamentos.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorOrangeRed
        Me.TileDepartamentos.TileSize = New System.Drawing.Size(134, 90)
        Me.TileDepartamentos.TileStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileDepartamentos.TileStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileDepartamentos.TileStyle.BackColorGradientAngle = 45
        Me.TileDepartamentos.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileDepartamentos.TileStyle.PaddingBottom = 4
        Me.TileDepartamentos.TileStyle.PaddingLeft = 4
        Me.TileDepartamentos.TileStyle.PaddingRight = 4
        Me.TileDepartamentos.TileStyle.PaddingTop = 4
        Me.TileDepartamentos.TileStyle.TextColor = System.Drawing.Color.White
        Me.TileDepartamentos.TitleText = "Nómina"
        '
        'TileTipoJornadas
        '
        Me.TileTipoJornadas.Name = "TileTipoJornadas"
        Me.TileTipoJornadas.NotificationMarkOffset = New System.Drawing.Point(0, -2)
        Me.TileTipoJornadas.Symbol = ChrW(&HF017)
        Me.TileTipoJornadas.SymbolColor = System.Drawing.Color.Empty
        Me.TileTipoJornadas.SymbolSize = 45.0!
        Me.TileTipoJornadas.Tag = "Administre los tipos de jornadas laborales para sus empleados."
        Me.TileTipoJornadas.Text = "<font size=""+2"">Catálogo<br/>jornadas</font>"
        Me.TileTipoJornadas.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.ColorSeaGreen
        Me.TileTipoJornadas.TileSize = New System.Drawing.Size(134, 90)
        Me.TileTipoJornadas.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TileTipoJornadas.TitleText = "Nómina"
        '
        'Page3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.ItemPanel1)
        Me.Name = "Page3"
        Me.Size = New System.Drawing.Size(578, 296)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ItemPanel1 As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents TileNewNom As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileEmployee As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileDepartamentos As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileOtrospagos As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileIncapacidades As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileDeducciones As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TilePercepciones As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TilePuestos As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileRegimenEmp As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TileTipoJornadas As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents TilePeriodicidad As DevComponents.DotNetBar.Metro.MetroTileItem

End Class
