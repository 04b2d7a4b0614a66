<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplementos
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplementos))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnVehiculosUsados = New DevComponents.DotNetBar.ButtonX()
        Me.btnDestallistaLiv = New DevComponents.DotNetBar.ButtonX()
        Me.btnCIEDU = New DevComponents.DotNetBar.ButtonX()
        Me.btnterceros = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnvales = New DevComponents.DotNetBar.ButtonX()
        Me.btnDonatarias = New DevComponents.DotNetBar.ButtonX()
        Me.btnleyendas = New DevComponents.DotNetBar.ButtonX()
        Me.btncombustible = New DevComponents.DotNetBar.ButtonX()
        Me.btnfolio = New DevComponents.DotNetBar.ButtonX()
        Me.btndivisas = New DevComponents.DotNetBar.ButtonX()
        Me.btnturista = New DevComponents.DotNetBar.ButtonX()
        Me.btnaerolineas = New DevComponents.DotNetBar.ButtonX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btneliminar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.lbcomplemento = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnVehiculosUsados)
        Me.GroupBox1.Controls.Add(Me.btnCIEDU)
        Me.GroupBox1.Controls.Add(Me.btnterceros)
        Me.GroupBox1.Controls.Add(Me.btnDestallistaLiv)
        Me.GroupBox1.Location = New System.Drawing.Point(279, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 190)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Complementos Conceptos"
        '
        'btnVehiculosUsados
        '
        Me.btnVehiculosUsados.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnVehiculosUsados.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnVehiculosUsados.Image = Global.My.Resources.Resources.small_car
        Me.btnVehiculosUsados.Location = New System.Drawing.Point(27, 59)
        Me.btnVehiculosUsados.Name = "btnVehiculosUsados"
        Me.btnVehiculosUsados.Size = New System.Drawing.Size(105, 32)
        Me.btnVehiculosUsados.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnVehiculosUsados.TabIndex = 8
        Me.btnVehiculosUsados.Text = "&Vehículos Usados"
        '
        'btnDestallistaLiv
        '
        Me.btnDestallistaLiv.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDestallistaLiv.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDestallistaLiv.Image = Global.My.Resources.Resources.coins_in_hand1
        Me.btnDestallistaLiv.Location = New System.Drawing.Point(27, 19)
        Me.btnDestallistaLiv.Name = "btnDestallistaLiv"
        Me.btnDestallistaLiv.Size = New System.Drawing.Size(105, 32)
        Me.btnDestallistaLiv.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDestallistaLiv.TabIndex = 7
        Me.btnDestallistaLiv.Text = "Detallista Liverpol"
        '
        'btnCIEDU
        '
        Me.btnCIEDU.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCIEDU.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCIEDU.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCIEDU.Image = Global.My.Resources.Resources.books
        Me.btnCIEDU.Location = New System.Drawing.Point(27, 139)
        Me.btnCIEDU.Name = "btnCIEDU"
        Me.btnCIEDU.Size = New System.Drawing.Size(105, 32)
        Me.btnCIEDU.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCIEDU.TabIndex = 5
        Me.btnCIEDU.Text = "Educativo"
        Me.btnCIEDU.Visible = False
        '
        'btnterceros
        '
        Me.btnterceros.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnterceros.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnterceros.Image = Global.My.Resources.Resources.User3
        Me.btnterceros.Location = New System.Drawing.Point(27, 99)
        Me.btnterceros.Name = "btnterceros"
        Me.btnterceros.Size = New System.Drawing.Size(105, 32)
        Me.btnterceros.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnterceros.TabIndex = 0
        Me.btnterceros.Text = "Terceros"
        Me.btnterceros.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnvales)
        Me.GroupBox2.Controls.Add(Me.btnDonatarias)
        Me.GroupBox2.Controls.Add(Me.btnleyendas)
        Me.GroupBox2.Controls.Add(Me.btncombustible)
        Me.GroupBox2.Controls.Add(Me.btnfolio)
        Me.GroupBox2.Controls.Add(Me.btndivisas)
        Me.GroupBox2.Controls.Add(Me.btnturista)
        Me.GroupBox2.Controls.Add(Me.btnaerolineas)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 46)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(218, 190)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Complementos"
        '
        'btnvales
        '
        Me.btnvales.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnvales.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnvales.Image = Global.My.Resources.Resources.coins_in_hand1
        Me.btnvales.Location = New System.Drawing.Point(111, 139)
        Me.btnvales.Name = "btnvales"
        Me.btnvales.Size = New System.Drawing.Size(87, 32)
        Me.btnvales.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnvales.TabIndex = 7
        Me.btnvales.Text = "Vales de Despensa"
        '
        'btnDonatarias
        '
        Me.btnDonatarias.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDonatarias.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDonatarias.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDonatarias.Image = Global.My.Resources.Resources.heart
        Me.btnDonatarias.Location = New System.Drawing.Point(18, 139)
        Me.btnDonatarias.Name = "btnDonatarias"
        Me.btnDonatarias.Size = New System.Drawing.Size(87, 32)
        Me.btnDonatarias.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDonatarias.TabIndex = 6
        Me.btnDonatarias.Text = "Donatarias"
        '
        'btnleyendas
        '
        Me.btnleyendas.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnleyendas.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnleyendas.Image = Global.My.Resources.Resources.page_edit1
        Me.btnleyendas.Location = New System.Drawing.Point(110, 99)
        Me.btnleyendas.Name = "btnleyendas"
        Me.btnleyendas.Size = New System.Drawing.Size(87, 32)
        Me.btnleyendas.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnleyendas.TabIndex = 5
        Me.btnleyendas.Text = "&Leyendas Fiscales"
        '
        'btncombustible
        '
        Me.btncombustible.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btncombustible.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btncombustible.Image = Global.My.Resources.Resources.gas
        Me.btncombustible.Location = New System.Drawing.Point(18, 99)
        Me.btncombustible.Name = "btncombustible"
        Me.btncombustible.Size = New System.Drawing.Size(87, 32)
        Me.btncombustible.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btncombustible.TabIndex = 4
        Me.btncombustible.Text = "&Consumo de Combustible"
        '
        'btnfolio
        '
        Me.btnfolio.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnfolio.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnfolio.Image = Global.My.Resources.Resources.stamp_pattern1
        Me.btnfolio.Location = New System.Drawing.Point(18, 59)
        Me.btnfolio.Name = "btnfolio"
        Me.btnfolio.Size = New System.Drawing.Size(87, 32)
        Me.btnfolio.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnfolio.TabIndex = 3
        Me.btnfolio.Text = "&Folio"
        '
        'btndivisas
        '
        Me.btndivisas.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btndivisas.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btndivisas.Image = Global.My.Resources.Resources.money_add1
        Me.btndivisas.Location = New System.Drawing.Point(111, 59)
        Me.btndivisas.Name = "btndivisas"
        Me.btndivisas.Size = New System.Drawing.Size(87, 32)
        Me.btndivisas.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btndivisas.TabIndex = 2
        Me.btndivisas.Text = "&Divisas"
        '
        'btnturista
        '
        Me.btnturista.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnturista.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnturista.Image = Global.My.Resources.Resources.vcard_add
        Me.btnturista.Location = New System.Drawing.Point(111, 19)
        Me.btnturista.Name = "btnturista"
        Me.btnturista.Size = New System.Drawing.Size(87, 32)
        Me.btnturista.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnturista.TabIndex = 1
        Me.btnturista.Text = "&Turista"
        '
        'btnaerolineas
        '
        Me.btnaerolineas.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnaerolineas.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnaerolineas.Image = Global.My.Resources.Resources.Airport
        Me.btnaerolineas.Location = New System.Drawing.Point(18, 19)
        Me.btnaerolineas.Name = "btnaerolineas"
        Me.btnaerolineas.Size = New System.Drawing.Size(87, 32)
        Me.btnaerolineas.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnaerolineas.TabIndex = 0
        Me.btnaerolineas.Text = "&Aerolineas"
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(239, 317)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(94, 33)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "&Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCancelar.Location = New System.Drawing.Point(339, 317)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(94, 33)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "&Cancelar"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("MS Reference Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Image = Global.My.Resources.Resources.Producto
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(421, 23)
        Me.LabelX1.TabIndex = 5
        Me.LabelX1.Text = "Complemetos para CFDI factura"
        '
        'btneliminar
        '
        Me.btneliminar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btneliminar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btneliminar.Image = Global.My.Resources.Resources.Eliminar
        Me.btneliminar.Location = New System.Drawing.Point(339, 255)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(94, 33)
        Me.btneliminar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btneliminar.TabIndex = 1
        Me.btneliminar.Text = "&Eliminar"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 242)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(136, 23)
        Me.LabelX2.TabIndex = 6
        Me.LabelX2.Text = "Complementos agregados:"
        '
        'lbcomplemento
        '
        Me.lbcomplemento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbcomplemento.Location = New System.Drawing.Point(12, 265)
        Me.lbcomplemento.Name = "lbcomplemento"
        Me.lbcomplemento.Size = New System.Drawing.Size(315, 46)
        Me.lbcomplemento.TabIndex = 7
        Me.lbcomplemento.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.lbcomplemento.WordWrap = True
        '
        'frmComplementos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(452, 361)
        Me.Controls.Add(Me.lbcomplemento)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.btneliminar)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(454, 388)
        Me.MinimumSize = New System.Drawing.Size(454, 388)
        Me.Name = "frmComplementos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Complementos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnleyendas As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btncombustible As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnfolio As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btndivisas As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnturista As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnaerolineas As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnterceros As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btneliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbcomplemento As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCIEDU As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDonatarias As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnvales As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDestallistaLiv As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnVehiculosUsados As DevComponents.DotNetBar.ButtonX
End Class
