<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplementoLeyendas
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplementoLeyendas))
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtLeyenda = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtNorma = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtDisposicionFiscal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'labelX5
        '
        '
        '
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(1, 8)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(252, 60)
        Me.labelX5.TabIndex = 14
        Me.labelX5.Text = "Agregar Complemento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Leyendas Fiscales"
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnCancelar.Image = Global.My.Resources.Resources.Eliminar
        Me.btnCancelar.Location = New System.Drawing.Point(288, 230)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCancelar.TabIndex = 13
        Me.btnCancelar.Text = "&Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(207, 230)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAceptar.TabIndex = 12
        Me.btnAceptar.Text = "&Aceptar"
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Red
        Me.LabelX3.Location = New System.Drawing.Point(29, 130)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(75, 23)
        Me.LabelX3.TabIndex = 17
        Me.LabelX3.Text = "*Leyenda"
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
        Me.txtLeyenda.Location = New System.Drawing.Point(110, 133)
        Me.txtLeyenda.Multiline = True
        Me.txtLeyenda.Name = "txtLeyenda"
        Me.txtLeyenda.Size = New System.Drawing.Size(253, 72)
        Me.txtLeyenda.TabIndex = 11
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(29, 104)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 23)
        Me.LabelX2.TabIndex = 16
        Me.LabelX2.Text = "Norma"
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
        Me.txtNorma.Location = New System.Drawing.Point(110, 107)
        Me.txtNorma.Name = "txtNorma"
        Me.txtNorma.Size = New System.Drawing.Size(253, 20)
        Me.txtNorma.TabIndex = 10
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(3, 78)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(101, 23)
        Me.LabelX1.TabIndex = 15
        Me.LabelX1.Text = "Disposición Fiscal"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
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
        Me.txtDisposicionFiscal.Location = New System.Drawing.Point(110, 78)
        Me.txtDisposicionFiscal.Name = "txtDisposicionFiscal"
        Me.txtDisposicionFiscal.Size = New System.Drawing.Size(253, 20)
        Me.txtDisposicionFiscal.TabIndex = 9
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Red
        Me.LabelX4.Location = New System.Drawing.Point(3, 211)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(188, 23)
        Me.LabelX4.TabIndex = 18
        Me.LabelX4.Text = "Los campos con (*) son obligatorios"
        '
        'frmComplementoLeyendas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(375, 265)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.labelX5)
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
        Me.Name = "frmComplementoLeyendas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Complemento de Leyendas Fiscales"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents labelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtLeyenda As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNorma As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDisposicionFiscal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
End Class
