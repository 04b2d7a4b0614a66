Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InicioControl
    Inherits DevComponents.DotNetBar.Controls.SlidePanel

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.labelX1 = New DevComponents.DotNetBar.LabelX()
        Me.MetroTileItem1 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.textSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pageSlider1 = New DevComponents.DotNetBar.Controls.PageSlider()
        Me.pageSliderPageFacturas = New DevComponents.DotNetBar.Controls.PageSliderPage()
        Me.pagFacturacion = New Global.Page1()
        Me.pageSliderPageConfiguracion = New DevComponents.DotNetBar.Controls.PageSliderPage()
        Me.pagConfiguracion = New Global.Page2()
        Me.pageSliderPageNomina = New DevComponents.DotNetBar.Controls.PageSliderPage()
        Me.pagNomina = New Global.Page3()
        Me.pageSliderPageUtilerias = New DevComponents.DotNetBar.Controls.PageSliderPage()
        Me.pagUtilerias = New Global.Page4()
        Me.pageSliderPageInicio = New DevComponents.DotNetBar.Controls.PageSliderPage()
        Me.pagInicio = New Global.Page5()
        Me.pageTitleLabel = New DevComponents.DotNetBar.LabelX()
        Me.searchResults = New DevComponents.DotNetBar.ItemPanel()
        Me.runCommand = New DevComponents.DotNetBar.Command(Me.components)
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.btnFacturacion = New DevComponents.DotNetBar.ButtonX()
        Me.btnConfiguracion = New DevComponents.DotNetBar.ButtonX()
        Me.btnNomina = New DevComponents.DotNetBar.ButtonX()
        Me.btnUtilerias = New DevComponents.DotNetBar.ButtonX()
        Me.btnInicio = New DevComponents.DotNetBar.ButtonX()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.pbAdelante = New System.Windows.Forms.PictureBox()
        Me.pbAtras = New System.Windows.Forms.PictureBox()
        Me.btnAdministracion = New DevComponents.DotNetBar.ButtonX()
        Me.pageSlider1.SuspendLayout()
        Me.pageSliderPageFacturas.SuspendLayout()
        Me.pageSliderPageConfiguracion.SuspendLayout()
        Me.pageSliderPageNomina.SuspendLayout()
        Me.pageSliderPageUtilerias.SuspendLayout()
        Me.pageSliderPageInicio.SuspendLayout()
        CType(Me.pbAdelante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAtras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labelX1
        '
        '
        '
        '
        Me.labelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX1.Location = New System.Drawing.Point(3, -13)
        Me.labelX1.Name = "labelX1"
        Me.labelX1.Size = New System.Drawing.Size(193, 40)
        Me.labelX1.TabIndex = 0
        Me.labelX1.Text = "Categorías"
        '
        'MetroTileItem1
        '
        Me.MetroTileItem1.Name = "MetroTileItem1"
        Me.MetroTileItem1.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem1.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem1.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'textSearch
        '
        Me.textSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.textSearch.Border.Class = "TextBoxBorder"
        Me.textSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.textSearch.ForeColor = System.Drawing.Color.Black
        Me.textSearch.Location = New System.Drawing.Point(25, 60)
        Me.textSearch.Name = "textSearch"
        Me.textSearch.Size = New System.Drawing.Size(150, 22)
        Me.textSearch.TabIndex = 27
        Me.textSearch.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty
        Me.textSearch.WatermarkText = "Buscar en categorías..."
        '
        'pageSlider1
        '
        Me.pageSlider1.AnimationTime = 250
        Me.pageSlider1.BackColor = System.Drawing.Color.White
        Me.pageSlider1.Controls.Add(Me.pageSliderPageFacturas)
        Me.pageSlider1.Controls.Add(Me.pageSliderPageConfiguracion)
        Me.pageSlider1.Controls.Add(Me.pageSliderPageNomina)
        Me.pageSlider1.Controls.Add(Me.pageSliderPageUtilerias)
        Me.pageSlider1.Controls.Add(Me.pageSliderPageInicio)
        Me.pageSlider1.ForeColor = System.Drawing.Color.White
        Me.pageSlider1.IndicatorVisible = False
        Me.pageSlider1.Location = New System.Drawing.Point(129, 129)
        Me.pageSlider1.Name = "pageSlider1"
        Me.pageSlider1.NextPageVisibleMargin = 0
        Me.pageSlider1.ScrollBarVisibility = DevComponents.DotNetBar.Controls.eScrollBarVisibility.[Default]
        Me.pageSlider1.SelectedPage = Me.pageSliderPageFacturas
        Me.pageSlider1.Size = New System.Drawing.Size(637, 314)
        Me.pageSlider1.TabIndex = 5
        Me.pageSlider1.Text = "pageSlider1"
        '
        'pageSliderPageFacturas
        '
        Me.pageSliderPageFacturas.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.pageSliderPageFacturas.Controls.Add(Me.pagFacturacion)
        Me.pageSliderPageFacturas.ForeColor = System.Drawing.Color.White
        Me.pageSliderPageFacturas.Location = New System.Drawing.Point(4, 4)
        Me.pageSliderPageFacturas.Name = "pageSliderPageFacturas"
        Me.pageSliderPageFacturas.Size = New System.Drawing.Size(581, 306)
        Me.pageSliderPageFacturas.TabIndex = 3
        '
        'pagFacturacion
        '
        Me.pagFacturacion.AutoSize = True
        Me.pagFacturacion.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pagFacturacion.BackColor = System.Drawing.Color.White
        Me.pagFacturacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pagFacturacion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagFacturacion.ForeColor = System.Drawing.Color.White
        Me.pagFacturacion.Location = New System.Drawing.Point(0, 0)
        Me.pagFacturacion.Name = "pagFacturacion"
        Me.pagFacturacion.RunSampleCommand = Nothing
        Me.pagFacturacion.Size = New System.Drawing.Size(581, 306)
        Me.pagFacturacion.TabIndex = 0
        Me.pagFacturacion.Tag = "Metro and Ribbon Controls"
        '
        'pageSliderPageConfiguracion
        '
        Me.pageSliderPageConfiguracion.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.pageSliderPageConfiguracion.Controls.Add(Me.pagConfiguracion)
        Me.pageSliderPageConfiguracion.ForeColor = System.Drawing.Color.White
        Me.pageSliderPageConfiguracion.Location = New System.Drawing.Point(633, 4)
        Me.pageSliderPageConfiguracion.Name = "pageSliderPageConfiguracion"
        Me.pageSliderPageConfiguracion.Size = New System.Drawing.Size(581, 306)
        Me.pageSliderPageConfiguracion.TabIndex = 4
        '
        'pagConfiguracion
        '
        Me.pagConfiguracion.AutoSize = True
        Me.pagConfiguracion.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pagConfiguracion.BackColor = System.Drawing.Color.White
        Me.pagConfiguracion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pagConfiguracion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagConfiguracion.ForeColor = System.Drawing.Color.White
        Me.pagConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.pagConfiguracion.Name = "pagConfiguracion"
        Me.pagConfiguracion.RunSampleCommand = Nothing
        Me.pagConfiguracion.Size = New System.Drawing.Size(581, 306)
        Me.pagConfiguracion.TabIndex = 0
        '
        'pageSliderPageNomina
        '
        Me.pageSliderPageNomina.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.pageSliderPageNomina.Controls.Add(Me.pagNomina)
        Me.pageSliderPageNomina.ForeColor = System.Drawing.Color.White
        Me.pageSliderPageNomina.Location = New System.Drawing.Point(1262, 4)
        Me.pageSliderPageNomina.Name = "pageSliderPageNomina"
        Me.pageSliderPageNomina.Size = New System.Drawing.Size(581, 306)
        Me.pageSliderPageNomina.TabIndex = 5
        '
        'pagNomina
        '
        Me.pagNomina.AutoSize = True
        Me.pagNomina.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pagNomina.BackColor = System.Drawing.Color.White
        Me.pagNomina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pagNomina.ForeColor = System.Drawing.Color.White
        Me.pagNomina.Location = New System.Drawing.Point(0, 0)
        Me.pagNomina.Name = "pagNomina"
        Me.pagNomina.RunSampleCommand = Nothing
        Me.pagNomina.Size = New System.Drawing.Size(581, 306)
        Me.pagNomina.TabIndex = 0
        '
        'pageSliderPageUtilerias
        '
        Me.pageSliderPageUtilerias.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.pageSliderPageUtilerias.Controls.Add(Me.pagUtilerias)
        Me.pageSliderPageUtilerias.ForeColor = System.Drawing.Color.White
        Me.pageSliderPageUtilerias.Location = New System.Drawing.Point(1891, 4)
        Me.pageSliderPageUtilerias.Name = "pageSliderPageUtilerias"
        Me.pageSliderPageUtilerias.Size = New System.Drawing.Size(581, 306)
        Me.pageSliderPageUtilerias.TabIndex = 6
        '
        'pagUtilerias
        '
        Me.pagUtilerias.AutoSize = True
        Me.pagUtilerias.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pagUtilerias.BackColor = System.Drawing.Color.White
        Me.pagUtilerias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pagUtilerias.ForeColor = System.Drawing.Color.White
        Me.pagUtilerias.Location = New System.Drawing.Point(0, 0)
        Me.pagUtilerias.Name = "pagUtilerias"
        Me.pagUtilerias.RunSampleCommand = Nothing
        Me.pagUtilerias.Size = New System.Drawing.Size(581, 306)
        Me.pagUtilerias.TabIndex = 0
        '
        'pageSliderPageInicio
        '
        Me.pageSliderPageInicio.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.pageSliderPageInicio.Controls.Add(Me.pagInicio)
        Me.pageSliderPageInicio.ForeColor = System.Drawing.Color.White
        Me.pageSliderPageInicio.Location = New System.Drawing.Point(2520, 4)
        Me.pageSliderPageInicio.Name = "pageSliderPageInicio"
        Me.pageSliderPageInicio.Size = New System.Drawing.Size(581, 306)
        Me.pageSliderPageInicio.TabIndex = 7
        '
        'pagInicio
        '
        Me.pagInicio.AutoSize = True
        Me.pagInicio.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pagInicio.BackColor = System.Drawing.Color.White
        Me.pagInicio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pagInicio.ForeColor = System.Drawing.Color.White
        Me.pagInicio.Location = New System.Drawing.Point(0, 0)
        Me.pagInicio.Name = "pagInicio"
        Me.pagInicio.RunSampleCommand = Nothing
        Me.pagInicio.Size = New System.Drawing.Size(581, 306)
        Me.pagInicio.TabIndex = 0
        '
        'pageTitleLabel
        '
        Me.pageTitleLabel.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.pageTitleLabel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageTitleLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pageTitleLabel.ForeColor = System.Drawing.Color.Black
        Me.pageTitleLabel.Location = New System.Drawing.Point(-1, 26)
        Me.pageTitleLabel.Name = "pageTitleLabel"
        Me.pageTitleLabel.PaddingLeft = 16
        Me.pageTitleLabel.Size = New System.Drawing.Size(186, 33)
        Me.pageTitleLabel.TabIndex = 1
        Me.pageTitleLabel.Text = "[Titulo de la página]"
        Me.pageTitleLabel.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'searchResults
        '
        Me.searchResults.AutoScroll = True
        Me.searchResults.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.searchResults.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.searchResults.ContainerControlProcessDialogKey = True
        Me.searchResults.FitButtonsToContainerWidth = True
        Me.searchResults.ForeColor = System.Drawing.Color.White
        Me.searchResults.ItemSpacing = 6
        Me.searchResults.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.searchResults.LicenseKey = "<DOTNETBAR-LICENSE-KEY>"
        Me.searchResults.Location = New System.Drawing.Point(135, 120)
        Me.searchResults.MultiLine = True
        Me.searchResults.Name = "searchResults"
        Me.searchResults.ResizeItemsToFit = False
        Me.searchResults.ScrollBarAppearance = DevComponents.DotNetBar.eScrollBarAppearance.ApplicationScroll
        Me.searchResults.Size = New System.Drawing.Size(567, 318)
        Me.searchResults.TabIndex = 25
        Me.searchResults.Visible = False
        '
        'runCommand
        '
        Me.runCommand.Name = "runCommand"
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "<DOTNETBAR-LICENSE-KEY>"
        '
        'btnFacturacion
        '
        Me.btnFacturacion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFacturacion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnFacturacion.CommandParameter = ""
        Me.btnFacturacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFacturacion.Image = Global.My.Resources.Resources.page_lightning
        Me.btnFacturacion.Location = New System.Drawing.Point(127, 460)
        Me.btnFacturacion.Name = "btnFacturacion"
        Me.btnFacturacion.Size = New System.Drawing.Size(90, 30)
        Me.btnFacturacion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnFacturacion.TabIndex = 6
        Me.btnFacturacion.Text = "Facturas"
        '
        'btnConfiguracion
        '
        Me.btnConfiguracion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnConfiguracion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnConfiguracion.CommandParameter = ""
        Me.btnConfiguracion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfiguracion.Image = Global.My.Resources.Resources.cog
        Me.btnConfiguracion.Location = New System.Drawing.Point(219, 460)
        Me.btnConfiguracion.Name = "btnConfiguracion"
        Me.btnConfiguracion.Size = New System.Drawing.Size(90, 30)
        Me.btnConfiguracion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnConfiguracion.TabIndex = 7
        Me.btnConfiguracion.Text = "Config."
        '
        'btnNomina
        '
        Me.btnNomina.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNomina.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnNomina.CommandParameter = ""
        Me.btnNomina.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNomina.Image = Global.My.Resources.Resources.reseller_programm
        Me.btnNomina.Location = New System.Drawing.Point(311, 460)
        Me.btnNomina.Name = "btnNomina"
        Me.btnNomina.Size = New System.Drawing.Size(90, 30)
        Me.btnNomina.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnNomina.TabIndex = 8
        Me.btnNomina.Text = "Nómina"
        '
        'btnUtilerias
        '
        Me.btnUtilerias.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUtilerias.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnUtilerias.CommandParameter = ""
        Me.btnUtilerias.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUtilerias.Image = Global.My.Resources.Resources.setting_tools
        Me.btnUtilerias.Location = New System.Drawing.Point(407, 460)
        Me.btnUtilerias.Name = "btnUtilerias"
        Me.btnUtilerias.Size = New System.Drawing.Size(90, 30)
        Me.btnUtilerias.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnUtilerias.TabIndex = 9
        Me.btnUtilerias.Text = "Utilerías"
        '
        'btnInicio
        '
        Me.btnInicio.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnInicio.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnInicio.CommandParameter = ""
        Me.btnInicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInicio.Image = Global.My.Resources.Resources.house
        Me.btnInicio.Location = New System.Drawing.Point(503, 460)
        Me.btnInicio.Name = "btnInicio"
        Me.btnInicio.Size = New System.Drawing.Size(90, 30)
        Me.btnInicio.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnInicio.TabIndex = 10
        Me.btnInicio.Text = "Inicio"
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDescripcion.BackColor = System.Drawing.Color.Transparent
        Me.lblDescripcion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcion.Location = New System.Drawing.Point(104, 85)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(650, 52)
        Me.lblDescripcion.TabIndex = 26
        Me.lblDescripcion.Text = "[Aqui va la descripción]"
        '
        'pbAdelante
        '
        Me.pbAdelante.Image = Global.My.Resources.Resources.arrow1
        Me.pbAdelante.Location = New System.Drawing.Point(772, 193)
        Me.pbAdelante.Name = "pbAdelante"
        Me.pbAdelante.Size = New System.Drawing.Size(32, 153)
        Me.pbAdelante.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbAdelante.TabIndex = 31
        Me.pbAdelante.TabStop = False
        '
        'pbAtras
        '
        Me.pbAtras.Image = Global.My.Resources.Resources.arrow2
        Me.pbAtras.Location = New System.Drawing.Point(76, 193)
        Me.pbAtras.Name = "pbAtras"
        Me.pbAtras.Size = New System.Drawing.Size(32, 153)
        Me.pbAtras.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbAtras.TabIndex = 30
        Me.pbAtras.TabStop = False
        '
        'btnAdministracion
        '
        Me.btnAdministracion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdministracion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAdministracion.Image = Global.My.Resources.Resources.Back
        Me.btnAdministracion.Location = New System.Drawing.Point(667, 14)
        Me.btnAdministracion.Name = "btnAdministracion"
        Me.btnAdministracion.Size = New System.Drawing.Size(150, 45)
        Me.btnAdministracion.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnAdministracion.TabIndex = 2
        Me.btnAdministracion.Text = "Administración"
        '
        'InicioControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pbAdelante)
        Me.Controls.Add(Me.pbAtras)
        Me.Controls.Add(Me.textSearch)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.btnAdministracion)
        Me.Controls.Add(Me.btnFacturacion)
        Me.Controls.Add(Me.btnConfiguracion)
        Me.Controls.Add(Me.btnNomina)
        Me.Controls.Add(Me.btnUtilerias)
        Me.Controls.Add(Me.btnInicio)
        Me.Controls.Add(Me.pageTitleLabel)
        Me.Controls.Add(Me.pageSlider1)
        Me.Controls.Add(Me.labelX1)
        Me.Controls.Add(Me.searchResults)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(820, 497)
        Me.Name = "InicioControl"
        Me.Size = New System.Drawing.Size(820, 497)
        Me.SlideOutActiveButtonSize = New System.Drawing.Size(0, 0)
        Me.SlideOutButtonSize = New System.Drawing.Size(0, 0)
        Me.SlideOutButtonVisible = False
        Me.pageSlider1.ResumeLayout(False)
        Me.pageSliderPageFacturas.ResumeLayout(False)
        Me.pageSliderPageFacturas.PerformLayout()
        Me.pageSliderPageConfiguracion.ResumeLayout(False)
        Me.pageSliderPageConfiguracion.PerformLayout()
        Me.pageSliderPageNomina.ResumeLayout(False)
        Me.pageSliderPageNomina.PerformLayout()
        Me.pageSliderPageUtilerias.ResumeLayout(False)
        Me.pageSliderPageUtilerias.PerformLayout()
        Me.pageSliderPageInicio.ResumeLayout(False)
        Me.pageSliderPageInicio.PerformLayout()
        CType(Me.pbAdelante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAtras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private labelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents MetroTileItem1 As DevComponents.DotNetBar.Metro.MetroTileItem
    Private WithEvents pageSlider1 As DevComponents.DotNetBar.Controls.PageSlider
    Private WithEvents pageSliderPageFacturas As DevComponents.DotNetBar.Controls.PageSliderPage
    Private WithEvents pagFacturacion As Global.Page1
    Private WithEvents pageSliderPageConfiguracion As DevComponents.DotNetBar.Controls.PageSliderPage
    Private WithEvents pagConfiguracion As Global.Page2
    Private WithEvents pageSliderPageNomina As DevComponents.DotNetBar.Controls.PageSliderPage
    Private WithEvents pagNomina As Global.Page3
    Private WithEvents pageSliderPageUtilerias As DevComponents.DotNetBar.Controls.PageSliderPage
    Private WithEvents pagUtilerias As Global.Page4
    Private WithEvents pageSliderPageInicio As DevComponents.DotNetBar.Controls.PageSliderPage
    Private WithEvents pagInicio As Global.Page5
    Private WithEvents btnInicio As DevComponents.DotNetBar.ButtonX
    Private WithEvents btnUtilerias As DevComponents.DotNetBar.ButtonX
    Private WithEvents btnNomina As DevComponents.DotNetBar.ButtonX
    Private WithEvents btnConfiguracion As DevComponents.DotNetBar.ButtonX
    Private WithEvents btnFacturacion As DevComponents.DotNetBar.ButtonX
    Private WithEvents pageTitleLabel As DevComponents.DotNetBar.LabelX
    Private WithEvents searchResults As DevComponents.DotNetBar.ItemPanel
    Private WithEvents runCommand As DevComponents.DotNetBar.Command
    Friend WithEvents btnAdministracion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Private WithEvents textSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents pbAdelante As System.Windows.Forms.PictureBox
    Friend WithEvents pbAtras As System.Windows.Forms.PictureBox

End Class
End Namespace
