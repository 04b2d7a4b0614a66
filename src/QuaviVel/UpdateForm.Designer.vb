Namespace QuaviVel
	Partial Friend Class UpdateForm
		Inherits System.Windows.Forms.Form

		Private components As System.ComponentModel.IContainer

		Private Sub InitializeComponent()
			Me.components = New System.ComponentModel.Container()
			Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateForm))
			Me.pictureBox1 = New System.Windows.Forms.PictureBox()
			Me.pictureBoxIcon = New System.Windows.Forms.PictureBox()
			Me.labelDescription = New System.Windows.Forms.Label()
			Me.labelUpdate = New System.Windows.Forms.Label()
			Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
			Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
			Me.opcion1 = New System.Windows.Forms.ToolStripMenuItem()
			Me.opcion2 = New System.Windows.Forms.ToolStripMenuItem()
			Me.buttonSkip1 = New DevComponents.DotNetBar.ButtonX()
			Me.buttonUpdate = New DevComponents.DotNetBar.ButtonX()
			CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.pictureBoxIcon, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.ContextMenuStrip1.SuspendLayout()
			Me.SuspendLayout()
			'
			'pictureBox1
			'
			Me.pictureBox1.Image = My.Resources.Resources.logo
			Me.pictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
			Me.pictureBox1.Location = New System.Drawing.Point(474, 15)
			Me.pictureBox1.Name = "pictureBox1"
			Me.pictureBox1.Size = New System.Drawing.Size(153, 150)
			Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
			Me.pictureBox1.TabIndex = 15
			Me.pictureBox1.TabStop = False
			'
			'pictureBoxIcon
			'
			Me.pictureBoxIcon.Image = My.Resources.Resources.tick
			Me.pictureBoxIcon.ImeMode = System.Windows.Forms.ImeMode.NoControl
			Me.pictureBoxIcon.Location = New System.Drawing.Point(8, 9)
			Me.pictureBoxIcon.Name = "pictureBoxIcon"
			Me.pictureBoxIcon.Size = New System.Drawing.Size(56, 61)
			Me.pictureBoxIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
			Me.pictureBoxIcon.TabIndex = 14
			Me.pictureBoxIcon.TabStop = False
			'
			'labelDescription
			'
			Me.labelDescription.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
			Me.labelDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
			Me.labelDescription.Location = New System.Drawing.Point(70, 47)
			Me.labelDescription.MaximumSize = New System.Drawing.Size(398, 128)
			Me.labelDescription.Name = "labelDescription"
			Me.labelDescription.Size = New System.Drawing.Size(398, 128)
			Me.labelDescription.TabIndex = 13
			Me.labelDescription.Text = resources.GetString("labelDescription.Text")
			'
			'labelUpdate
			'
			Me.labelUpdate.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
			Me.labelUpdate.ImeMode = System.Windows.Forms.ImeMode.NoControl
			Me.labelUpdate.Location = New System.Drawing.Point(70, 9)
			Me.labelUpdate.MaximumSize = New System.Drawing.Size(398, 38)
			Me.labelUpdate.Name = "labelUpdate"
			Me.labelUpdate.Size = New System.Drawing.Size(398, 38)
			Me.labelUpdate.TabIndex = 12
			Me.labelUpdate.Text = "Una nueva versión de {0} está disponible!"
			'
			'NotifyIcon1
			'
			Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
			Me.NotifyIcon1.BalloonTipText = "Existe una nueva versión del software, para actualizarlo pulse sobre este mensaje" & _
	"."
			Me.NotifyIcon1.BalloonTipTitle = "Nueva versión del software"
			Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
			Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
			Me.NotifyIcon1.Text = "Actualizacón de software"
			Me.NotifyIcon1.Visible = True
			'
			'ContextMenuStrip1
			'
			Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.opcion1, Me.opcion2})
			Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
			Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 48)
			'
			'opcion1
			'
			Me.opcion1.Name = "opcion1"
			Me.opcion1.Size = New System.Drawing.Size(126, 22)
			Me.opcion1.Text = "Cerrar"
			'
			'opcion2
			'
			Me.opcion2.Name = "opcion2"
			Me.opcion2.Size = New System.Drawing.Size(126, 22)
			Me.opcion2.Text = "Actualizar"
			'
			'buttonSkip1
			'
			Me.buttonSkip1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
			Me.buttonSkip1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
			Me.buttonSkip1.Image = My.Resources.Resources.hand_point
			Me.buttonSkip1.Location = New System.Drawing.Point(253, 181)
			Me.buttonSkip1.Name = "buttonSkip1"
			Me.buttonSkip1.Size = New System.Drawing.Size(178, 33)
			Me.buttonSkip1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
			Me.buttonSkip1.TabIndex = 16
			Me.buttonSkip1.Text = "Mantener versión actual"
			'
			'buttonUpdate
			'
			Me.buttonUpdate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
			Me.buttonUpdate.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
			Me.buttonUpdate.Image = My.Resources.Resources.download
			Me.buttonUpdate.Location = New System.Drawing.Point(456, 181)
			Me.buttonUpdate.Name = "buttonUpdate"
			Me.buttonUpdate.Size = New System.Drawing.Size(178, 33)
			Me.buttonUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
			Me.buttonUpdate.TabIndex = 16
			Me.buttonUpdate.Text = "Actualizar"
			'
			'UpdateForm
			'
			Me.BackColor = System.Drawing.SystemColors.ControlLightLight
			Me.ClientSize = New System.Drawing.Size(656, 235)
			Me.Controls.Add(Me.buttonUpdate)
			Me.Controls.Add(Me.buttonSkip1)
			Me.Controls.Add(Me.pictureBox1)
			Me.Controls.Add(Me.pictureBoxIcon)
			Me.Controls.Add(Me.labelDescription)
			Me.Controls.Add(Me.labelUpdate)
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
			Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
			Me.Location = New System.Drawing.Point(800, 300)
			Me.MaximizeBox = False
			Me.MaximumSize = New System.Drawing.Size(662, 263)
			Me.MinimumSize = New System.Drawing.Size(662, 263)
			Me.Name = "UpdateForm"
			Me.ShowInTaskbar = False
			Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
			Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
			Me.TopMost = True
			CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.pictureBoxIcon, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ContextMenuStrip1.ResumeLayout(False)
			Me.ResumeLayout(False)

		End Sub

		Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
		Private WithEvents pictureBoxIcon As System.Windows.Forms.PictureBox
		Private WithEvents labelDescription As System.Windows.Forms.Label
		Private WithEvents labelUpdate As System.Windows.Forms.Label
		Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
		Friend WithEvents buttonSkip1 As DevComponents.DotNetBar.ButtonX
		Friend WithEvents buttonUpdate As DevComponents.DotNetBar.ButtonX
		Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
		Friend WithEvents opcion1 As System.Windows.Forms.ToolStripMenuItem
		Friend WithEvents opcion2 As System.Windows.Forms.ToolStripMenuItem
	End Class
End Namespace
