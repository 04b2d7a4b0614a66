<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmleyendas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmleyendas))
        Me.txtDisposicionFiscal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtNorma = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtLeyenda = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.SuspendLayout()
        '
        'txtDisposicionFiscal
        '
        Me.txtDisposicionFiscal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtDisposicionFiscal.Border.Class = "TextBoxBorder"
        Me.txtDisposicionFiscal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDisposicionFiscal.ForeColor = System.Drawing.Color.Black
        Me.txtDisposicionFiscal.Location = New System.Drawing.Point(108, 60)
        Me.txtDisposicionFiscal.Name = "txtDisposicionFiscal"
        Me.txtDisposicionFiscal.Size = New System.Drawing.Size(168, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtDisposicionFiscal, New DevComponents.DotNetBar.SuperTooltipInfo("Disposición Fiscal", " (p. ej: ISR)", "Especifica la Ley, Resolución o Disposición fiscal que regula la leyenda, deber" & _
                "á expresarse en siglas de mayúsculas y sin puntuación.", My.Resources.Resources.linedpaper32, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtDisposicionFiscal.TabIndex = 0
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(1, 59)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(101, 23)
        Me.LabelX1.TabIndex = 6
        Me.LabelX1.Text = "Disposición Fiscal:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(1, 84)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(101, 23)
        Me.LabelX2.TabIndex = 7
        Me.LabelX2.Text = "Norma:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNorma
        '
        Me.txtNorma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNorma.Border.Class = "TextBoxBorder"
        Me.txtNorma.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNorma.ForeColor = System.Drawing.Color.Black
        Me.txtNorma.Location = New System.Drawing.Point(108, 85)
        Me.txtNorma.Name = "txtNorma"
        Me.txtNorma.Size = New System.Drawing.Size(168, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNorma, New DevComponents.DotNetBar.SuperTooltipInfo("Norma", "", "Especifica el número de Artículo o en su caso Regla que regula la obligación de" & _
                " la leyenda.", My.Resources.Resources.NotaCredito, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtNorma.TabIndex = 1
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Red
        Me.LabelX3.Location = New System.Drawing.Point(1, 110)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(101, 23)
        Me.LabelX3.TabIndex = 8
        Me.LabelX3.Text = "*Leyenda:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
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
        Me.txtLeyenda.Location = New System.Drawing.Point(108, 111)
        Me.txtLeyenda.Name = "txtLeyenda"
        Me.txtLeyenda.Size = New System.Drawing.Size(168, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtLeyenda, New DevComponents.DotNetBar.SuperTooltipInfo("Leyenda", "", "Especifica la leyenda fiscal que ira en dentro del comprobante", My.Resources.Resources.Certificado, Nothing, DevComponents.DotNetBar.eTooltipColor.System))
        Me.txtLeyenda.TabIndex = 2
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(124, 174)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAceptar.TabIndex = 3
        Me.btnAceptar.Text = "&Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancelar.Image = Global.My.Resources.Resources.Eliminar
        Me.btnCancelar.Location = New System.Drawing.Point(201, 174)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "&Cancelar"
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.Color.Red
        Me.LabelX8.Location = New System.Drawing.Point(1, 148)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(275, 20)
        Me.LabelX8.TabIndex = 26
        Me.LabelX8.Text = "*Nota: Los campos con (*) son obligatorios"
        Me.LabelX8.WordWrap = True
        '
        'lblTitulo
        '
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Image = Global.My.Resources.Resources.NewNote
        Me.lblTitulo.Location = New System.Drawing.Point(1, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(252, 32)
        Me.lblTitulo.TabIndex = 27
        Me.lblTitulo.Text = "Leyendas Fiscales"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'frmleyendas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(288, 209)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtLeyenda)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtNorma)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtDisposicionFiscal)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmleyendas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Leyendas"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtDisposicionFiscal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNorma As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtLeyenda As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Private WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
End Class
