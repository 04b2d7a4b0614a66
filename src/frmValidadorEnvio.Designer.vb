<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidadorEnvio
    Inherits DevComponents.DotNetBar.Metro.MetroForm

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
        Me.lblNombreCliente = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtCorreo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.cbxRFCCliente = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.validateButton = New DevComponents.DotNetBar.ButtonX()
        Me.getBackButton = New DevComponents.DotNetBar.ButtonX()
        Me.rdbInvalidos = New System.Windows.Forms.RadioButton()
        Me.rdbValidos = New System.Windows.Forms.RadioButton()
        Me.rdbAmbos = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'lblNombreCliente
        '
        Me.lblNombreCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNombreCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblNombreCliente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombreCliente.ForeColor = System.Drawing.Color.Black
        Me.lblNombreCliente.Location = New System.Drawing.Point(237, 2)
        Me.lblNombreCliente.Name = "lblNombreCliente"
        Me.lblNombreCliente.Size = New System.Drawing.Size(266, 23)
        Me.lblNombreCliente.TabIndex = 2
        Me.lblNombreCliente.Text = "Este es el nombre del cliente"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(12, 30)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(156, 23)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Correo Electrónico del Cliente:"
        '
        'txtCorreo
        '
        Me.txtCorreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreo.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.txtCorreo.Border.Class = "TextBoxBorder"
        Me.txtCorreo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCorreo.Location = New System.Drawing.Point(168, 31)
        Me.txtCorreo.Name = "txtCorreo"
        Me.txtCorreo.Size = New System.Drawing.Size(329, 22)
        Me.txtCorreo.TabIndex = 4
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(12, 2)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "RFC Receptor:"
        '
        'cbxRFCCliente
        '
        Me.cbxRFCCliente.DisplayMember = "Text"
        Me.cbxRFCCliente.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxRFCCliente.ForeColor = System.Drawing.Color.Black
        Me.cbxRFCCliente.FormattingEnabled = True
        Me.cbxRFCCliente.ItemHeight = 16
        Me.cbxRFCCliente.Location = New System.Drawing.Point(93, 3)
        Me.cbxRFCCliente.Name = "cbxRFCCliente"
        Me.cbxRFCCliente.Size = New System.Drawing.Size(138, 22)
        Me.cbxRFCCliente.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cbxRFCCliente.TabIndex = 1
        '
        'validateButton
        '
        Me.validateButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.validateButton.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.validateButton.Image = Global.My.Resources.Resources.CorreoContacto
        Me.validateButton.Location = New System.Drawing.Point(301, 69)
        Me.validateButton.Name = "validateButton"
        Me.validateButton.Size = New System.Drawing.Size(88, 42)
        Me.validateButton.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.validateButton.TabIndex = 9
        Me.validateButton.Text = "&Enviar"
        '
        'getBackButton
        '
        Me.getBackButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.getBackButton.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.getBackButton.Image = Global.My.Resources.Resources.door_out1
        Me.getBackButton.Location = New System.Drawing.Point(415, 69)
        Me.getBackButton.Name = "getBackButton"
        Me.getBackButton.Size = New System.Drawing.Size(88, 42)
        Me.getBackButton.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.getBackButton.TabIndex = 10
        Me.getBackButton.Text = "&Regresar"
        '
        'rdbInvalidos
        '
        Me.rdbInvalidos.AutoSize = True
        Me.rdbInvalidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rdbInvalidos.Checked = True
        Me.rdbInvalidos.ForeColor = System.Drawing.Color.Black
        Me.rdbInvalidos.Location = New System.Drawing.Point(12, 59)
        Me.rdbInvalidos.Name = "rdbInvalidos"
        Me.rdbInvalidos.Size = New System.Drawing.Size(95, 17)
        Me.rdbInvalidos.TabIndex = 11
        Me.rdbInvalidos.TabStop = True
        Me.rdbInvalidos.Text = "XML inválidos"
        Me.rdbInvalidos.UseVisualStyleBackColor = False
        '
        'rdbValidos
        '
        Me.rdbValidos.AutoSize = True
        Me.rdbValidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rdbValidos.ForeColor = System.Drawing.Color.Black
        Me.rdbValidos.Location = New System.Drawing.Point(12, 82)
        Me.rdbValidos.Name = "rdbValidos"
        Me.rdbValidos.Size = New System.Drawing.Size(85, 17)
        Me.rdbValidos.TabIndex = 12
        Me.rdbValidos.TabStop = True
        Me.rdbValidos.Text = "XML válidos"
        Me.rdbValidos.UseVisualStyleBackColor = False
        '
        'rdbAmbos
        '
        Me.rdbAmbos.AutoSize = True
        Me.rdbAmbos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rdbAmbos.ForeColor = System.Drawing.Color.Black
        Me.rdbAmbos.Location = New System.Drawing.Point(12, 105)
        Me.rdbAmbos.Name = "rdbAmbos"
        Me.rdbAmbos.Size = New System.Drawing.Size(60, 17)
        Me.rdbAmbos.TabIndex = 13
        Me.rdbAmbos.TabStop = True
        Me.rdbAmbos.Text = "Ambos"
        Me.rdbAmbos.UseVisualStyleBackColor = False
        '
        'frmValidadorEnvio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 128)
        Me.Controls.Add(Me.rdbAmbos)
        Me.Controls.Add(Me.rdbValidos)
        Me.Controls.Add(Me.rdbInvalidos)
        Me.Controls.Add(Me.validateButton)
        Me.Controls.Add(Me.getBackButton)
        Me.Controls.Add(Me.txtCorreo)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.lblNombreCliente)
        Me.Controls.Add(Me.cbxRFCCliente)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ValidatorSend"
        Me.Text = "Enviar por correo electrónico"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNombreCliente As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCorreo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cbxRFCCliente As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents validateButton As DevComponents.DotNetBar.ButtonX
    Private WithEvents getBackButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rdbInvalidos As System.Windows.Forms.RadioButton
    Friend WithEvents rdbValidos As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAmbos As System.Windows.Forms.RadioButton
End Class
