Namespace MetroBill
Partial Class ScriptControl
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
        Me.btnEjecutar = New DevComponents.DotNetBar.ButtonX()
        Me.getBackButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.lblContrasena = New DevComponents.DotNetBar.LabelX()
        Me.txtContrasena = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblSentencia = New DevComponents.DotNetBar.LabelX()
        Me.txtQuery = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.panelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.panelEx1.Controls.Add(Me.btnEjecutar)
        Me.panelEx1.Controls.Add(Me.getBackButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Controls.Add(Me.lblContrasena)
        Me.panelEx1.Controls.Add(Me.txtContrasena)
        Me.panelEx1.Controls.Add(Me.lblSentencia)
        Me.panelEx1.Controls.Add(Me.txtQuery)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(400, 250)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'btnEjecutar
        '
        Me.btnEjecutar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEjecutar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEjecutar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnEjecutar.Location = New System.Drawing.Point(197, 205)
        Me.btnEjecutar.Name = "btnEjecutar"
        Me.btnEjecutar.Size = New System.Drawing.Size(88, 29)
        Me.btnEjecutar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnEjecutar.TabIndex = 5
        Me.btnEjecutar.Text = "&Ejecutar"
        '
        'getBackButton
        '
        Me.getBackButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.getBackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.getBackButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.getBackButton.Location = New System.Drawing.Point(291, 205)
        Me.getBackButton.Name = "getBackButton"
        Me.getBackButton.Size = New System.Drawing.Size(88, 29)
        Me.getBackButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.getBackButton.TabIndex = 6
        Me.getBackButton.Text = "Cancelar"
        '
        'labelX5
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(183, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Ejecutar Script"
        '
        'lblContrasena
        '
        Me.lblContrasena.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblContrasena.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblContrasena.Location = New System.Drawing.Point(12, 166)
        Me.lblContrasena.Name = "lblContrasena"
        Me.lblContrasena.Size = New System.Drawing.Size(75, 20)
        Me.lblContrasena.TabIndex = 3
        Me.lblContrasena.Text = "Contraseña:"
        Me.lblContrasena.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtContrasena
        '
        Me.txtContrasena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContrasena.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtContrasena.Border.Class = "TextBoxBorder"
        Me.txtContrasena.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasena.ForeColor = System.Drawing.Color.Black
        Me.txtContrasena.Location = New System.Drawing.Point(93, 167)
        Me.txtContrasena.Name = "txtContrasena"
        Me.txtContrasena.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasena.Size = New System.Drawing.Size(155, 22)
        Me.txtContrasena.TabIndex = 4
        '
        'lblSentencia
        '
        Me.lblSentencia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSentencia.Location = New System.Drawing.Point(12, 62)
        Me.lblSentencia.Name = "lblSentencia"
        Me.lblSentencia.Size = New System.Drawing.Size(75, 20)
        Me.lblSentencia.TabIndex = 1
        Me.lblSentencia.Text = "Script:"
        Me.lblSentencia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtQuery
        '
        Me.txtQuery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuery.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtQuery.Border.Class = "TextBoxBorder"
        Me.txtQuery.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtQuery.ForeColor = System.Drawing.Color.Black
        Me.txtQuery.Location = New System.Drawing.Point(93, 62)
        Me.txtQuery.Multiline = True
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.Size = New System.Drawing.Size(286, 98)
        Me.txtQuery.TabIndex = 2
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
        Me.LabelItem1.BorderType = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.LabelItem1.CanCustomize = False
        Me.LabelItem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem1.Name = "LabelItem1"
        '
        'ScriptControl
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(400, 250)
        Me.Name = "ScriptControl"
        Me.Size = New System.Drawing.Size(400, 250)
        Me.panelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private getBackButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Private lblContrasena As DevComponents.DotNetBar.LabelX
    Private lblSentencia As DevComponents.DotNetBar.LabelX
    Friend WithEvents GalleryContainer2 As DevComponents.DotNetBar.GalleryContainer
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnEjecutar As DevComponents.DotNetBar.ButtonX
    Public WithEvents txtContrasena As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txtQuery As DevComponents.DotNetBar.Controls.TextBoxX
End Class
End Namespace
