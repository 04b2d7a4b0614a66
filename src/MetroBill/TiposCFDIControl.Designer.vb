Namespace MetroBill
Partial Class TiposCFDIControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private saveButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Private labelX2 As DevComponents.DotNetBar.LabelX
    Private lblNombre As DevComponents.DotNetBar.LabelX

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnGenerarVistaPrevia = New DevComponents.DotNetBar.ButtonX()
        Me.crvVistaPrevia = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnRutaRpt = New DevComponents.DotNetBar.ButtonX()
        Me.cbxPlantilla = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxLeyenda = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.labelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.txtLeyenda = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.panelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.panelEx1.Controls.Add(Me.btnGenerarVistaPrevia)
        Me.panelEx1.Controls.Add(Me.crvVistaPrevia)
        Me.panelEx1.Controls.Add(Me.btnRutaRpt)
        Me.panelEx1.Controls.Add(Me.cbxPlantilla)
        Me.panelEx1.Controls.Add(Me.cbxLeyenda)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Controls.Add(Me.labelX2)
        Me.panelEx1.Controls.Add(Me.LabelX3)
        Me.panelEx1.Controls.Add(Me.LabelX4)
        Me.panelEx1.Controls.Add(Me.LabelX1)
        Me.panelEx1.Controls.Add(Me.lblNombre)
        Me.panelEx1.Controls.Add(Me.txtLeyenda)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(576, 495)
        '
        '
        '
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'btnGenerarVistaPrevia
        '
        Me.btnGenerarVistaPrevia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGenerarVistaPrevia.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnGenerarVistaPrevia.Location = New System.Drawing.Point(177, 149)
        Me.btnGenerarVistaPrevia.Name = "btnGenerarVistaPrevia"
        Me.btnGenerarVistaPrevia.Size = New System.Drawing.Size(97, 26)
        Me.btnGenerarVistaPrevia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnGenerarVistaPrevia.TabIndex = 6
        Me.btnGenerarVistaPrevia.Text = "Vista Previa"
        Me.btnGenerarVistaPrevia.Tooltip = "Generar vista previa de la plantilla de PDF actual."
        '
        'crvVistaPrevia
        '
        Me.crvVistaPrevia.ActiveViewIndex = -1
        Me.crvVistaPrevia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.crvVistaPrevia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crvVistaPrevia.Cursor = System.Windows.Forms.Cursors.Default
        Me.crvVistaPrevia.DisplayBackgroundEdge = False
        Me.crvVistaPrevia.DisplayStatusBar = False
        Me.crvVistaPrevia.DisplayToolbar = False
        Me.crvVistaPrevia.EnableDrillDown = False
        Me.crvVistaPrevia.EnableToolTips = False
        Me.crvVistaPrevia.Location = New System.Drawing.Point(281, 20)
        Me.crvVistaPrevia.Margin = New System.Windows.Forms.Padding(0)
        Me.crvVistaPrevia.Name = "crvVistaPrevia"
        Me.crvVistaPrevia.ShowCloseButton = False
        Me.crvVistaPrevia.ShowExportButton = False
        Me.crvVistaPrevia.ShowGotoPageButton = False
        Me.crvVistaPrevia.ShowGroupTreeButton = False
        Me.crvVistaPrevia.ShowPageNavigateButtons = False
        Me.crvVistaPrevia.ShowParameterPanelButton = False
        Me.crvVistaPrevia.ShowPrintButton = False
        Me.crvVistaPrevia.ShowRefreshButton = False
        Me.crvVistaPrevia.ShowTextSearchButton = False
        Me.crvVistaPrevia.Size = New System.Drawing.Size(278, 414)
        Me.crvVistaPrevia.TabIndex = 9
        Me.crvVistaPrevia.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'btnRutaRpt
        '
        Me.btnRutaRpt.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRutaRpt.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRutaRpt.Location = New System.Drawing.Point(124, 118)
        Me.btnRutaRpt.Name = "btnRutaRpt"
        Me.btnRutaRpt.Size = New System.Drawing.Size(31, 23)
        Me.btnRutaRpt.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnRutaRpt.TabIndex = 5
        Me.btnRutaRpt.Text = "..."
        Me.btnRutaRpt.Tooltip = "Cargar nueva plantilla de PDF"
        '
        'cbxPlantilla
        '
        Me.cbxPlantilla.DisplayMember = "Text"
        Me.cbxPlantilla.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxPlantilla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPlantilla.FormattingEnabled = True
        Me.cbxPlantilla.ItemHeight = 16
        Me.cbxPlantilla.Location = New System.Drawing.Point(81, 90)
        Me.cbxPlantilla.Name = "cbxPlantilla"
        Me.cbxPlantilla.Size = New System.Drawing.Size(193, 22)
        Me.cbxPlantilla.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxPlantilla.TabIndex = 2
        '
        'cbxLeyenda
        '
        Me.cbxLeyenda.DisplayMember = "Text"
        Me.cbxLeyenda.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxLeyenda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxLeyenda.FormattingEnabled = True
        Me.cbxLeyenda.ItemHeight = 16
        Me.cbxLeyenda.Location = New System.Drawing.Point(81, 62)
        Me.cbxLeyenda.Name = "cbxLeyenda"
        Me.cbxLeyenda.Size = New System.Drawing.Size(193, 22)
        Me.cbxLeyenda.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxLeyenda.TabIndex = 2
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(467, 450)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cancelButton.TabIndex = 11
        Me.cancelButton.Text = "Cancelar"
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Location = New System.Drawing.Point(373, 450)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(88, 29)
        Me.saveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.saveButton.TabIndex = 10
        Me.saveButton.Text = "Guardar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(258, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Tipos de CFDI"
        '
        'labelX2
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX2.Location = New System.Drawing.Point(10, 155)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(117, 20)
        Me.labelX2.TabIndex = 7
        Me.labelX2.Text = "Leyenda del CFDI:"
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.LabelX3.Location = New System.Drawing.Point(234, 431)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(339, 20)
        Me.LabelX3.TabIndex = 3
        Me.LabelX3.Text = "*NOTA: La vista previa muestra información ficticia para fines de ilustración."
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(6, 120)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(115, 20)
        Me.LabelX4.TabIndex = 3
        Me.LabelX4.Text = "Cargar más plantillas:"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(6, 90)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(72, 20)
        Me.LabelX1.TabIndex = 3
        Me.LabelX1.Text = "Plantilla PDF:"
        '
        'lblNombre
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.Location = New System.Drawing.Point(6, 62)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(72, 20)
        Me.lblNombre.TabIndex = 1
        Me.lblNombre.Text = "Tipo de CFDI:"
        '
        'txtLeyenda
        '
        Me.txtLeyenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtLeyenda.Border.Class = "TextBoxBorder"
        Me.txtLeyenda.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLeyenda.ForeColor = System.Drawing.Color.Black
        Me.txtLeyenda.Location = New System.Drawing.Point(16, 181)
        Me.txtLeyenda.MaxLength = 255
        Me.txtLeyenda.Multiline = True
        Me.txtLeyenda.Name = "txtLeyenda"
        Me.txtLeyenda.Size = New System.Drawing.Size(258, 171)
        Me.txtLeyenda.TabIndex = 8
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
        'TiposCFDIControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(576, 495)
        Me.Name = "TiposCFDIControl"
        Me.Size = New System.Drawing.Size(576, 495)
        Me.panelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents cbxLeyenda As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents txtLeyenda As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnRutaRpt As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnGenerarVistaPrevia As DevComponents.DotNetBar.ButtonX
    Friend WithEvents crvVistaPrevia As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxPlantilla As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
End Class
End Namespace
