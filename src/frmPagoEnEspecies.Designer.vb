<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPagoEnEspecies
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPagoEnEspecies))
        Me.txtPadron = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDimensiones = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtAnioPieza = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtTipoTecnica = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNombrePieza = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtFolio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPadron
        '
        Me.txtPadron.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtPadron.Border.Class = "TextBoxBorder"
        Me.txtPadron.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPadron.ForeColor = System.Drawing.Color.Black
        Me.txtPadron.Location = New System.Drawing.Point(154, 19)
        Me.txtPadron.MaxLength = 50
        Me.txtPadron.Name = "txtPadron"
        Me.txtPadron.Size = New System.Drawing.Size(146, 20)
        Me.txtPadron.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDimensiones)
        Me.GroupBox1.Controls.Add(Me.LabelX7)
        Me.GroupBox1.Controls.Add(Me.txtAnioPieza)
        Me.GroupBox1.Controls.Add(Me.LabelX6)
        Me.GroupBox1.Controls.Add(Me.LabelX4)
        Me.GroupBox1.Controls.Add(Me.txtTipoTecnica)
        Me.GroupBox1.Controls.Add(Me.txtNombrePieza)
        Me.GroupBox1.Controls.Add(Me.LabelX3)
        Me.GroupBox1.Controls.Add(Me.txtFolio)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Controls.Add(Me.LabelX1)
        Me.GroupBox1.Controls.Add(Me.txtPadron)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(306, 213)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Conceptos"
        '
        'txtDimensiones
        '
        Me.txtDimensiones.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtDimensiones.Border.Class = "TextBoxBorder"
        Me.txtDimensiones.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDimensiones.ForeColor = System.Drawing.Color.Black
        Me.txtDimensiones.Location = New System.Drawing.Point(154, 167)
        Me.txtDimensiones.MaxLength = 20
        Me.txtDimensiones.Name = "txtDimensiones"
        Me.txtDimensiones.Size = New System.Drawing.Size(146, 20)
        Me.txtDimensiones.TabIndex = 22
        '
        'LabelX7
        '
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ForeColor = System.Drawing.Color.Red
        Me.LabelX7.Location = New System.Drawing.Point(25, 160)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(123, 32)
        Me.LabelX7.TabIndex = 21
        Me.LabelX7.Text = "*Dimensiones de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "la Pieza de Arte"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtAnioPieza
        '
        Me.txtAnioPieza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtAnioPieza.Border.Class = "TextBoxBorder"
        Me.txtAnioPieza.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAnioPieza.ForeColor = System.Drawing.Color.Black
        Me.txtAnioPieza.Location = New System.Drawing.Point(154, 133)
        Me.txtAnioPieza.MaxLength = 20
        Me.txtAnioPieza.Name = "txtAnioPieza"
        Me.txtAnioPieza.Size = New System.Drawing.Size(146, 20)
        Me.txtAnioPieza.TabIndex = 20
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ForeColor = System.Drawing.Color.Red
        Me.LabelX6.Location = New System.Drawing.Point(25, 127)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(123, 32)
        Me.LabelX6.TabIndex = 19
        Me.LabelX6.Text = "*Año de Producción" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pieza de Arte"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ForeColor = System.Drawing.Color.Red
        Me.LabelX4.Location = New System.Drawing.Point(25, 94)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(123, 32)
        Me.LabelX4.TabIndex = 18
        Me.LabelX4.Text = "*Técnica de Producción" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pieza de Arte"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTipoTecnica
        '
        Me.txtTipoTecnica.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtTipoTecnica.Border.Class = "TextBoxBorder"
        Me.txtTipoTecnica.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTipoTecnica.ForeColor = System.Drawing.Color.Black
        Me.txtTipoTecnica.Location = New System.Drawing.Point(154, 104)
        Me.txtTipoTecnica.MaxLength = 20
        Me.txtTipoTecnica.Name = "txtTipoTecnica"
        Me.txtTipoTecnica.Size = New System.Drawing.Size(146, 20)
        Me.txtTipoTecnica.TabIndex = 17
        '
        'txtNombrePieza
        '
        Me.txtNombrePieza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNombrePieza.Border.Class = "TextBoxBorder"
        Me.txtNombrePieza.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombrePieza.ForeColor = System.Drawing.Color.Black
        Me.txtNombrePieza.Location = New System.Drawing.Point(154, 76)
        Me.txtNombrePieza.MaxLength = 20
        Me.txtNombrePieza.Name = "txtNombrePieza"
        Me.txtNombrePieza.Size = New System.Drawing.Size(146, 20)
        Me.txtNombrePieza.TabIndex = 16
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ForeColor = System.Drawing.Color.Red
        Me.LabelX3.Location = New System.Drawing.Point(6, 72)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(142, 23)
        Me.LabelX3.TabIndex = 15
        Me.LabelX3.Text = "*Nombre de Pieza de Arte"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtFolio.Border.Class = "TextBoxBorder"
        Me.txtFolio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolio.ForeColor = System.Drawing.Color.Black
        Me.txtFolio.Location = New System.Drawing.Point(154, 48)
        Me.txtFolio.MaxLength = 50
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(146, 20)
        Me.txtFolio.TabIndex = 14
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Red
        Me.LabelX2.Location = New System.Drawing.Point(56, 48)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(92, 23)
        Me.LabelX2.TabIndex = 13
        Me.LabelX2.Text = "*Número de Folio"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Red
        Me.LabelX1.Location = New System.Drawing.Point(56, 19)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(92, 23)
        Me.LabelX1.TabIndex = 12
        Me.LabelX1.Text = "*Clave de Padrón"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Image = Global.My.Resources.Resources.Eliminar
        Me.btnCancelar.Location = New System.Drawing.Point(233, 304)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCancelar.TabIndex = 24
        Me.btnCancelar.Text = "&Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(152, 304)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAceptar.TabIndex = 23
        Me.btnAceptar.Text = "&Aceptar"
        '
        'LabelX8
        '
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ForeColor = System.Drawing.Color.Red
        Me.LabelX8.Location = New System.Drawing.Point(2, 269)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(306, 23)
        Me.LabelX8.TabIndex = 25
        Me.LabelX8.Text = "*Nota: Los campos con (*) son obligatorios"
        '
        'lblTitulo
        '
        '
        '
        '
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Image = Global.My.Resources.Resources.Agregar
        Me.lblTitulo.Location = New System.Drawing.Point(2, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(252, 32)
        Me.lblTitulo.TabIndex = 26
        Me.lblTitulo.Text = "Agregar Pago en Especie"
        '
        'frmPagoEnEspecies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 339)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPagoEnEspecies"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar Pago en Especie"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtPadron As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDimensiones As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAnioPieza As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTipoTecnica As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNombrePieza As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFolio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Private WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
End Class
