<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetallista
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cbxTipoDocumento = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumeroPedido = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFechaPedido = New System.Windows.Forms.DateTimePicker()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumeroRemision = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFechaRemision = New System.Windows.Forms.DateTimePicker()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtGLNComprador = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtContactoCompras = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtGLNProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumeroProveedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(120, 23)
        Me.LabelX1.Text = "Tipo de documento:"
        '
        'cbxTipoDocumento
        '
        Me.cbxTipoDocumento.DisplayMember = "Text"
        Me.cbxTipoDocumento.FormattingEnabled = True
        Me.cbxTipoDocumento.Location = New System.Drawing.Point(136, 12)
        Me.cbxTipoDocumento.Name = "cbxTipoDocumento"
        Me.cbxTipoDocumento.Size = New System.Drawing.Size(160, 23)
        Me.cbxTipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipoDocumento.TabIndex = 0
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 41)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(120, 23)
        Me.LabelX2.Text = "Número de pedido: *"
        '
        'txtNumeroPedido
        '
        Me.txtNumeroPedido.Border.Class = "TextBoxBorder"
        Me.txtNumeroPedido.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroPedido.Location = New System.Drawing.Point(136, 41)
        Me.txtNumeroPedido.Name = "txtNumeroPedido"
        Me.txtNumeroPedido.Size = New System.Drawing.Size(160, 23)
        Me.txtNumeroPedido.TabIndex = 1
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(306, 41)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(110, 23)
        Me.LabelX3.Text = "Fecha del pedido:"
        '
        'dtpFechaPedido
        '
        Me.dtpFechaPedido.Location = New System.Drawing.Point(420, 41)
        Me.dtpFechaPedido.Name = "dtpFechaPedido"
        Me.dtpFechaPedido.Size = New System.Drawing.Size(120, 23)
        Me.dtpFechaPedido.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaPedido.TabIndex = 2
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 70)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(120, 23)
        Me.LabelX4.Text = "Número de remisión: *"
        '
        'txtNumeroRemision
        '
        Me.txtNumeroRemision.Border.Class = "TextBoxBorder"
        Me.txtNumeroRemision.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroRemision.Location = New System.Drawing.Point(136, 70)
        Me.txtNumeroRemision.Name = "txtNumeroRemision"
        Me.txtNumeroRemision.Size = New System.Drawing.Size(160, 23)
        Me.txtNumeroRemision.TabIndex = 3
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(306, 70)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(110, 23)
        Me.LabelX5.Text = "Fecha de remisión:"
        '
        'dtpFechaRemision
        '
        Me.dtpFechaRemision.Location = New System.Drawing.Point(420, 70)
        Me.dtpFechaRemision.Name = "dtpFechaRemision"
        Me.dtpFechaRemision.Size = New System.Drawing.Size(120, 23)
        Me.dtpFechaRemision.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaRemision.TabIndex = 4
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(12, 99)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(120, 23)
        Me.LabelX6.Text = "GLN del comprador: *"
        '
        'txtGLNComprador
        '
        Me.txtGLNComprador.Border.Class = "TextBoxBorder"
        Me.txtGLNComprador.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGLNComprador.Location = New System.Drawing.Point(136, 99)
        Me.txtGLNComprador.Name = "txtGLNComprador"
        Me.txtGLNComprador.Size = New System.Drawing.Size(160, 23)
        Me.txtGLNComprador.TabIndex = 5
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(306, 99)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(110, 23)
        Me.LabelX7.Text = "Contacto compras:"
        '
        'txtContactoCompras
        '
        Me.txtContactoCompras.Border.Class = "TextBoxBorder"
        Me.txtContactoCompras.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContactoCompras.Location = New System.Drawing.Point(420, 99)
        Me.txtContactoCompras.Name = "txtContactoCompras"
        Me.txtContactoCompras.Size = New System.Drawing.Size(120, 23)
        Me.txtContactoCompras.TabIndex = 6
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(12, 128)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(120, 23)
        Me.LabelX8.Text = "GLN del proveedor: *"
        '
        'txtGLNProveedor
        '
        Me.txtGLNProveedor.Border.Class = "TextBoxBorder"
        Me.txtGLNProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGLNProveedor.Location = New System.Drawing.Point(136, 128)
        Me.txtGLNProveedor.Name = "txtGLNProveedor"
        Me.txtGLNProveedor.Size = New System.Drawing.Size(160, 23)
        Me.txtGLNProveedor.TabIndex = 7
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(306, 128)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(110, 23)
        Me.LabelX9.Text = "Núm. proveedor: *"
        '
        'txtNumeroProveedor
        '
        Me.txtNumeroProveedor.Border.Class = "TextBoxBorder"
        Me.txtNumeroProveedor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroProveedor.Location = New System.Drawing.Point(420, 128)
        Me.txtNumeroProveedor.Name = "txtNumeroProveedor"
        Me.txtNumeroProveedor.Size = New System.Drawing.Size(120, 23)
        Me.txtNumeroProveedor.TabIndex = 8
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Location = New System.Drawing.Point(448, 165)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(95, 28)
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TabIndex = 9
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Location = New System.Drawing.Point(342, 165)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(95, 28)
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.TabIndex = 10
        '
        'frmDetallista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 207)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.cbxTipoDocumento)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtNumeroPedido)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.dtpFechaPedido)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.txtNumeroRemision)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.dtpFechaRemision)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.txtGLNComprador)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.txtContactoCompras)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.txtGLNProveedor)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.txtNumeroProveedor)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetallista"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Complemento Detallista"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxTipoDocumento As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNumeroPedido As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpFechaPedido As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNumeroRemision As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpFechaRemision As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtGLNComprador As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtContactoCompras As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtGLNProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNumeroProveedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
End Class
