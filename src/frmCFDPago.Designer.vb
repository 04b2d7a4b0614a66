<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCFDPago
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCFDPago))
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.txtNumCtaPago = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblNumCtaPago = New DevComponents.DotNetBar.LabelX()
        Me.lblMetodoDePago = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtTipoCambio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblTipoCambio = New DevComponents.DotNetBar.LabelX()
        Me.cbxMoneda = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.itemPeso = New DevComponents.Editors.ComboItem()
        Me.itemDolar = New DevComponents.Editors.ComboItem()
        Me.itemEuro = New DevComponents.Editors.ComboItem()
        Me.lblMoneda = New DevComponents.DotNetBar.LabelX()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.lblBanco = New DevComponents.DotNetBar.LabelX()
        Me.cbxCondicionesdePago = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxMetodoDePago = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxBanco = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.cbxFormaDePago = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtFechaOriginal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMontoOriginal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxFolioOriginal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxSerieOriginal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtPagos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtPago = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbxMetodosDePago = New System.Windows.Forms.ListBox()
        Me.btnBorrarMetodoDePago = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(440, 250)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 29)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAceptar.TabIndex = 15
        Me.btnAceptar.Text = "&Aceptar"
        '
        'txtNumCtaPago
        '
        Me.txtNumCtaPago.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        '
        '
        '
        Me.txtNumCtaPago.Border.Class = "TextBoxBorder"
        Me.txtNumCtaPago.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumCtaPago.ForeColor = System.Drawing.Color.Black
        Me.txtNumCtaPago.Location = New System.Drawing.Point(141, 124)
        Me.txtNumCtaPago.MaxLength = 250
        Me.txtNumCtaPago.Name = "txtNumCtaPago"
        Me.txtNumCtaPago.Size = New System.Drawing.Size(190, 20)
        Me.txtNumCtaPago.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtNumCtaPago, "Atributo opcional para incorporar al menos los cuatro últimos digitos del número " & _
        "de cuenta con la que se realizó el pago.")
        '
        'lblNumCtaPago
        '
        Me.lblNumCtaPago.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblNumCtaPago.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNumCtaPago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumCtaPago.Location = New System.Drawing.Point(14, 121)
        Me.lblNumCtaPago.Name = "lblNumCtaPago"
        Me.lblNumCtaPago.SingleLineColor = System.Drawing.Color.Black
        Me.lblNumCtaPago.Size = New System.Drawing.Size(121, 23)
        Me.lblNumCtaPago.TabIndex = 7
        Me.lblNumCtaPago.Text = "Num Cta Pago:"
        Me.lblNumCtaPago.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblMetodoDePago
        '
        Me.lblMetodoDePago.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblMetodoDePago.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMetodoDePago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMetodoDePago.Image = Global.My.Resources.Resources.bullet_arrow_down
        Me.lblMetodoDePago.ImagePosition = DevComponents.DotNetBar.eImagePosition.Left
        Me.lblMetodoDePago.ImageTextSpacing = 0
        Me.lblMetodoDePago.Location = New System.Drawing.Point(1, 95)
        Me.lblMetodoDePago.Name = "lblMetodoDePago"
        Me.lblMetodoDePago.SingleLineColor = System.Drawing.Color.Black
        Me.lblMetodoDePago.Size = New System.Drawing.Size(132, 23)
        Me.lblMetodoDePago.TabIndex = 5
        Me.lblMetodoDePago.Text = "Método de pago:"
        Me.lblMetodoDePago.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX2.Location = New System.Drawing.Point(14, 71)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX2.Size = New System.Drawing.Size(121, 20)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Condición de pago:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTipoCambio
        '
        Me.txtTipoCambio.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        '
        '
        '
        Me.txtTipoCambio.Border.Class = "TextBoxBorder"
        Me.txtTipoCambio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTipoCambio.ForeColor = System.Drawing.Color.Black
        Me.txtTipoCambio.Location = New System.Drawing.Point(141, 203)
        Me.txtTipoCambio.MaxLength = 20
        Me.txtTipoCambio.Name = "txtTipoCambio"
        Me.txtTipoCambio.Size = New System.Drawing.Size(60, 20)
        Me.txtTipoCambio.TabIndex = 14
        Me.txtTipoCambio.Text = "1"
        Me.txtTipoCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTipoCambio, "Atributo opcional para representar el tipo de cambio conforme a la moneda usada.")
        '
        'lblTipoCambio
        '
        Me.lblTipoCambio.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTipoCambio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTipoCambio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTipoCambio.Location = New System.Drawing.Point(14, 200)
        Me.lblTipoCambio.Name = "lblTipoCambio"
        Me.lblTipoCambio.SingleLineColor = System.Drawing.Color.Black
        Me.lblTipoCambio.Size = New System.Drawing.Size(121, 23)
        Me.lblTipoCambio.TabIndex = 13
        Me.lblTipoCambio.Text = "Tipo de Cambio:"
        Me.lblTipoCambio.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxMoneda
        '
        Me.cbxMoneda.DisplayMember = "Text"
        Me.cbxMoneda.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMoneda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMoneda.FormattingEnabled = True
        Me.cbxMoneda.ItemHeight = 16
        Me.cbxMoneda.Items.AddRange(New Object() {Me.itemPeso, Me.itemDolar, Me.itemEuro})
        Me.cbxMoneda.Location = New System.Drawing.Point(141, 175)
        Me.cbxMoneda.MaxLength = 35
        Me.cbxMoneda.Name = "cbxMoneda"
        Me.cbxMoneda.Size = New System.Drawing.Size(120, 22)
        Me.cbxMoneda.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxMoneda.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cbxMoneda, "Atributo opcional para expresar la moneda utilizada para expresar los montos.")
        '
        'itemPeso
        '
        Me.itemPeso.Text = "Peso"
        '
        'itemDolar
        '
        Me.itemDolar.Text = "Dolar"
        '
        'itemEuro
        '
        Me.itemEuro.Text = "Euro"
        '
        'lblMoneda
        '
        Me.lblMoneda.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblMoneda.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMoneda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMoneda.Location = New System.Drawing.Point(14, 175)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.SingleLineColor = System.Drawing.Color.Black
        Me.lblMoneda.Size = New System.Drawing.Size(121, 23)
        Me.lblMoneda.TabIndex = 11
        Me.lblMoneda.Text = "Moneda:"
        Me.lblMoneda.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblTitulo
        '
        '
        '
        '
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(14, 1)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.SingleLineColor = System.Drawing.Color.Black
        Me.lblTitulo.Size = New System.Drawing.Size(252, 32)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Información del pago"
        '
        'lblBanco
        '
        Me.lblBanco.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblBanco.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBanco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBanco.Location = New System.Drawing.Point(1, 146)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.SingleLineColor = System.Drawing.Color.Black
        Me.lblBanco.Size = New System.Drawing.Size(134, 23)
        Me.lblBanco.TabIndex = 9
        Me.lblBanco.Text = "Banco:"
        Me.lblBanco.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cbxCondicionesdePago
        '
        Me.cbxCondicionesdePago.DisplayMember = "Text"
        Me.cbxCondicionesdePago.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxCondicionesdePago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCondicionesdePago.FormattingEnabled = True
        Me.cbxCondicionesdePago.ItemHeight = 14
        Me.cbxCondicionesdePago.Location = New System.Drawing.Point(141, 72)
        Me.cbxCondicionesdePago.Name = "cbxCondicionesdePago"
        Me.cbxCondicionesdePago.Size = New System.Drawing.Size(190, 20)
        Me.cbxCondicionesdePago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxCondicionesdePago.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cbxCondicionesdePago, "Atributo opcional para expresar las condiciones comerciales aplicables para el pa" & _
        "go del comprobante fiscal digital a través de Internet. (Sólo desde catálogo)")
        '
        'cbxMetodoDePago
        '
        Me.cbxMetodoDePago.DisplayMember = "Text"
        Me.cbxMetodoDePago.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMetodoDePago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMetodoDePago.FormattingEnabled = True
        Me.cbxMetodoDePago.ItemHeight = 14
        Me.cbxMetodoDePago.Location = New System.Drawing.Point(141, 98)
        Me.cbxMetodoDePago.Name = "cbxMetodoDePago"
        Me.cbxMetodoDePago.Size = New System.Drawing.Size(190, 20)
        Me.cbxMetodoDePago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxMetodoDePago.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cbxMetodoDePago, resources.GetString("cbxMetodoDePago.ToolTip"))
        '
        'cbxBanco
        '
        Me.cbxBanco.DisplayMember = "Text"
        Me.cbxBanco.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBanco.FormattingEnabled = True
        Me.cbxBanco.ItemHeight = 14
        Me.cbxBanco.Location = New System.Drawing.Point(141, 150)
        Me.cbxBanco.Name = "cbxBanco"
        Me.cbxBanco.Size = New System.Drawing.Size(190, 20)
        Me.cbxBanco.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxBanco.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cbxBanco, "Campo adicional no incorporado al XML para especificar el banco asociado al númer" & _
        "o de cuenta del pago realizado.")
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX1.Location = New System.Drawing.Point(14, 45)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX1.Size = New System.Drawing.Size(121, 20)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "Forma de pago:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "Pago en una sola exhibición"
        '
        'cbxFormaDePago
        '
        Me.cbxFormaDePago.DisplayMember = "Text"
        Me.cbxFormaDePago.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxFormaDePago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFormaDePago.FormattingEnabled = True
        Me.cbxFormaDePago.ItemHeight = 14
        Me.cbxFormaDePago.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem3, Me.ComboItem2})
        Me.cbxFormaDePago.Location = New System.Drawing.Point(141, 46)
        Me.cbxFormaDePago.Name = "cbxFormaDePago"
        Me.cbxFormaDePago.Size = New System.Drawing.Size(190, 20)
        Me.cbxFormaDePago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxFormaDePago.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cbxFormaDePago, resources.GetString("cbxFormaDePago.ToolTip"))
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "Parcialidades"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "Parcialidad 1 de X"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtFechaOriginal)
        Me.GroupBox1.Controls.Add(Me.txtMontoOriginal)
        Me.GroupBox1.Controls.Add(Me.cbxFolioOriginal)
        Me.GroupBox1.Controls.Add(Me.cbxSerieOriginal)
        Me.GroupBox1.Controls.Add(Me.LabelX10)
        Me.GroupBox1.Controls.Add(Me.LabelX7)
        Me.GroupBox1.Controls.Add(Me.LabelX6)
        Me.GroupBox1.Controls.Add(Me.txtPagos)
        Me.GroupBox1.Controls.Add(Me.LabelX9)
        Me.GroupBox1.Controls.Add(Me.txtPago)
        Me.GroupBox1.Controls.Add(Me.LabelX8)
        Me.GroupBox1.Controls.Add(Me.LabelX5)
        Me.GroupBox1.Location = New System.Drawing.Point(350, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(178, 215)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalles de parcialidades"
        '
        'txtFechaOriginal
        '
        Me.txtFechaOriginal.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        '
        '
        '
        Me.txtFechaOriginal.Border.Class = "TextBoxBorder"
        Me.txtFechaOriginal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFechaOriginal.ForeColor = System.Drawing.Color.Black
        Me.txtFechaOriginal.Location = New System.Drawing.Point(70, 102)
        Me.txtFechaOriginal.Name = "txtFechaOriginal"
        Me.txtFechaOriginal.Size = New System.Drawing.Size(100, 20)
        Me.txtFechaOriginal.TabIndex = 19
        '
        'txtMontoOriginal
        '
        Me.txtMontoOriginal.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        '
        '
        '
        Me.txtMontoOriginal.Border.Class = "TextBoxBorder"
        Me.txtMontoOriginal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMontoOriginal.ForeColor = System.Drawing.Color.Black
        Me.txtMontoOriginal.Location = New System.Drawing.Point(70, 133)
        Me.txtMontoOriginal.Name = "txtMontoOriginal"
        Me.txtMontoOriginal.Size = New System.Drawing.Size(100, 20)
        Me.txtMontoOriginal.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtMontoOriginal, "Atributo opcional para señalar el total del comprobante que se hubiese expedido p" & _
        "or el valor total de la operación, tratándose del pago en parcialidades.")
        '
        'cbxFolioOriginal
        '
        Me.cbxFolioOriginal.DisplayMember = "Text"
        Me.cbxFolioOriginal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxFolioOriginal.FormattingEnabled = True
        Me.cbxFolioOriginal.ItemHeight = 14
        Me.cbxFolioOriginal.Location = New System.Drawing.Point(70, 70)
        Me.cbxFolioOriginal.Name = "cbxFolioOriginal"
        Me.cbxFolioOriginal.Size = New System.Drawing.Size(101, 20)
        Me.cbxFolioOriginal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxFolioOriginal.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cbxFolioOriginal, "Atributo opcional para señalar el número de folio fiscal del comprobante que se h" & _
        "ubiese expedido por el valor total del comprobante, tratándose del pago en parci" & _
        "alidades.")
        '
        'cbxSerieOriginal
        '
        Me.cbxSerieOriginal.DisplayMember = "Text"
        Me.cbxSerieOriginal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxSerieOriginal.FormattingEnabled = True
        Me.cbxSerieOriginal.ItemHeight = 14
        Me.cbxSerieOriginal.Location = New System.Drawing.Point(70, 39)
        Me.cbxSerieOriginal.Name = "cbxSerieOriginal"
        Me.cbxSerieOriginal.Size = New System.Drawing.Size(101, 20)
        Me.cbxSerieOriginal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxSerieOriginal.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cbxSerieOriginal, "Atributo opcional para señalar la serie del folio del comprobante que se hubiese " & _
        "expedido por el valor total del comprobante, tratándose del pago en parcialidade" & _
        "s.")
        '
        'LabelX10
        '
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX10.Location = New System.Drawing.Point(7, 134)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX10.Size = New System.Drawing.Size(57, 20)
        Me.LabelX10.TabIndex = 1
        Me.LabelX10.Text = "Monto ori:"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX7
        '
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX7.Location = New System.Drawing.Point(7, 102)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX7.Size = New System.Drawing.Size(57, 20)
        Me.LabelX7.TabIndex = 1
        Me.LabelX7.Text = "Fecha ori:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX6.Location = New System.Drawing.Point(7, 70)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX6.Size = New System.Drawing.Size(57, 20)
        Me.LabelX6.TabIndex = 1
        Me.LabelX6.Text = "Folio ori:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtPagos
        '
        Me.txtPagos.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        '
        '
        '
        Me.txtPagos.Border.Class = "TextBoxBorder"
        Me.txtPagos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPagos.ForeColor = System.Drawing.Color.Black
        Me.txtPagos.Location = New System.Drawing.Point(133, 165)
        Me.txtPagos.MaxLength = 15
        Me.txtPagos.Name = "txtPagos"
        Me.txtPagos.Size = New System.Drawing.Size(37, 20)
        Me.txtPagos.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtPagos, "Total de parcialidades.")
        '
        'LabelX9
        '
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX9.Location = New System.Drawing.Point(109, 165)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX9.Size = New System.Drawing.Size(18, 20)
        Me.LabelX9.TabIndex = 1
        Me.LabelX9.Text = "de"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtPago
        '
        Me.txtPago.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        '
        '
        '
        Me.txtPago.Border.Class = "TextBoxBorder"
        Me.txtPago.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPago.ForeColor = System.Drawing.Color.Black
        Me.txtPago.Location = New System.Drawing.Point(70, 165)
        Me.txtPago.MaxLength = 15
        Me.txtPago.Name = "txtPago"
        Me.txtPago.Size = New System.Drawing.Size(37, 20)
        Me.txtPago.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtPago, "Pago actual de la parcialidad.")
        '
        'LabelX8
        '
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX8.Location = New System.Drawing.Point(30, 165)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX8.Size = New System.Drawing.Size(34, 20)
        Me.LabelX8.TabIndex = 1
        Me.LabelX8.Text = "Pago:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX5.Location = New System.Drawing.Point(7, 39)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.SingleLineColor = System.Drawing.Color.Black
        Me.LabelX5.Size = New System.Drawing.Size(57, 20)
        Me.LabelX5.TabIndex = 1
        Me.LabelX5.Text = "Serie ori:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbxMetodosDePago
        '
        Me.lbxMetodosDePago.FormattingEnabled = True
        Me.lbxMetodosDePago.Location = New System.Drawing.Point(141, 124)
        Me.lbxMetodosDePago.Name = "lbxMetodosDePago"
        Me.lbxMetodosDePago.Size = New System.Drawing.Size(190, 43)
        Me.lbxMetodosDePago.TabIndex = 18
        Me.lbxMetodosDePago.Visible = False
        '
        'btnBorrarMetodoDePago
        '
        Me.btnBorrarMetodoDePago.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBorrarMetodoDePago.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBorrarMetodoDePago.Image = Global.My.Resources.Resources.Eliminar
        Me.btnBorrarMetodoDePago.Location = New System.Drawing.Point(110, 124)
        Me.btnBorrarMetodoDePago.Name = "btnBorrarMetodoDePago"
        Me.btnBorrarMetodoDePago.Size = New System.Drawing.Size(25, 20)
        Me.btnBorrarMetodoDePago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnBorrarMetodoDePago.TabIndex = 19
        Me.btnBorrarMetodoDePago.Visible = False
        '
        'frmCFDPago
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 287)
        Me.Controls.Add(Me.btnBorrarMetodoDePago)
        Me.Controls.Add(Me.lbxMetodosDePago)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cbxBanco)
        Me.Controls.Add(Me.cbxMetodoDePago)
        Me.Controls.Add(Me.cbxFormaDePago)
        Me.Controls.Add(Me.cbxCondicionesdePago)
        Me.Controls.Add(Me.lblBanco)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.txtTipoCambio)
        Me.Controls.Add(Me.lblTipoCambio)
        Me.Controls.Add(Me.cbxMoneda)
        Me.Controls.Add(Me.lblMoneda)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.txtNumCtaPago)
        Me.Controls.Add(Me.lblNumCtaPago)
        Me.Controls.Add(Me.lblMetodoDePago)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(550, 320)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 320)
        Me.Name = "frmCFDPago"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Definiciones de pago"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtNumCtaPago As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblNumCtaPago As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblMetodoDePago As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTipoCambio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblTipoCambio As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxMoneda As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents itemPeso As DevComponents.Editors.ComboItem
    Friend WithEvents itemDolar As DevComponents.Editors.ComboItem
    Friend WithEvents itemEuro As DevComponents.Editors.ComboItem
    Friend WithEvents lblMoneda As DevComponents.DotNetBar.LabelX
    Private WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblBanco As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxCondicionesdePago As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxMetodoDePago As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxBanco As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents cbxFormaDePago As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPagos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPago As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMontoOriginal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cbxFolioOriginal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxSerieOriginal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtFechaOriginal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents lbxMetodosDePago As System.Windows.Forms.ListBox
    Friend WithEvents btnBorrarMetodoDePago As DevComponents.DotNetBar.ButtonX

End Class
