<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMetodoPago
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Me.components = New System.ComponentModel.Container
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.txtSerie = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.txtFactura = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.cbxMetodoDePago = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.txtNumCtaPago = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.itemEfectivo = New DevComponents.Editors.ComboItem
        Me.itemCheque = New DevComponents.Editors.ComboItem
        Me.itemTarjetaD = New DevComponents.Editors.ComboItem
        Me.itemTarjetaC = New DevComponents.Editors.ComboItem
        Me.itemMonedero = New DevComponents.Editors.ComboItem
        Me.itemTransferencia = New DevComponents.Editors.ComboItem
        Me.itemDeposito = New DevComponents.Editors.ComboItem
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(22, 9)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Serie:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSerie
        '
        Me.txtSerie.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtSerie.Border.Class = "TextBoxBorder"
        Me.txtSerie.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSerie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSerie.Location = New System.Drawing.Point(103, 12)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(45, 22)
        Me.txtSerie.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(22, 37)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 23)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Factura:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtFactura
        '
        Me.txtFactura.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtFactura.Border.Class = "TextBoxBorder"
        Me.txtFactura.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFactura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFactura.Location = New System.Drawing.Point(103, 40)
        Me.txtFactura.Name = "txtFactura"
        Me.txtFactura.Size = New System.Drawing.Size(60, 22)
        Me.txtFactura.TabIndex = 3
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(9, 66)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(88, 23)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Método de pago:"
        '
        'cbxMetodoDePago
        '
        Me.cbxMetodoDePago.DisplayMember = "Text"
        Me.cbxMetodoDePago.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMetodoDePago.ForeColor = System.Drawing.Color.Black
        Me.cbxMetodoDePago.FormattingEnabled = True
        Me.cbxMetodoDePago.ItemHeight = 16
        Me.cbxMetodoDePago.Items.AddRange(New Object() {Me.itemEfectivo, Me.itemCheque, Me.itemTarjetaD, Me.itemTarjetaC, Me.itemMonedero, Me.itemTransferencia, Me.itemDeposito})
        Me.cbxMetodoDePago.Location = New System.Drawing.Point(103, 68)
        Me.cbxMetodoDePago.Name = "cbxMetodoDePago"
        Me.cbxMetodoDePago.Size = New System.Drawing.Size(140, 22)
        Me.cbxMetodoDePago.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cbxMetodoDePago.TabIndex = 5
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(22, 95)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(75, 23)
        Me.LabelX4.TabIndex = 6
        Me.LabelX4.Text = "Num Cta Pago:"
        '
        'txtNumCtaPago
        '
        Me.txtNumCtaPago.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtNumCtaPago.Border.Class = "TextBoxBorder"
        Me.txtNumCtaPago.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumCtaPago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNumCtaPago.Location = New System.Drawing.Point(103, 95)
        Me.txtNumCtaPago.Name = "txtNumCtaPago"
        Me.txtNumCtaPago.Size = New System.Drawing.Size(60, 22)
        Me.txtNumCtaPago.TabIndex = 7
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Location = New System.Drawing.Point(70, 137)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 29)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnAceptar.TabIndex = 8
        Me.btnAceptar.Text = "&Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Location = New System.Drawing.Point(164, 137)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 29)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnCancelar.TabIndex = 9
        Me.btnCancelar.Text = "&Cancelar"
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer)))
        '
        'itemEfectivo
        '
        Me.itemEfectivo.Text = "Efectivo"
        '
        'itemCheque
        '
        Me.itemCheque.Text = "Cheque"
        '
        'itemTarjetaD
        '
        Me.itemTarjetaD.Text = "Tarjeta de débito"
        '
        'itemTarjetaC
        '
        Me.itemTarjetaC.Text = "Tarjeta de crédito"
        '
        'itemMonedero
        '
        Me.itemMonedero.Text = "Monedero electrónico"
        '
        'itemTransferencia
        '
        Me.itemTransferencia.Text = "Transferencia electrónica"
        '
        'itemDeposito
        '
        Me.itemDeposito.Text = "Depósito en cuenta"
        '
        'dlgMetodoPago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 178)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.txtNumCtaPago)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.cbxMetodoDePago)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtFactura)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtSerie)
        Me.Controls.Add(Me.LabelX1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimumSize = New System.Drawing.Size(270, 200)
        Me.Name = "dlgMetodoPago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleccione el método de pago"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSerie As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNumCtaPago As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFactura As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxMetodoDePago As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents itemEfectivo As DevComponents.Editors.ComboItem
    Friend WithEvents itemCheque As DevComponents.Editors.ComboItem
    Friend WithEvents itemTarjetaD As DevComponents.Editors.ComboItem
    Friend WithEvents itemTarjetaC As DevComponents.Editors.ComboItem
    Friend WithEvents itemMonedero As DevComponents.Editors.ComboItem
    Friend WithEvents itemTransferencia As DevComponents.Editors.ComboItem
    Friend WithEvents itemDeposito As DevComponents.Editors.ComboItem
End Class
