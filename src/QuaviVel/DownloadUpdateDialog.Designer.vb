Namespace QuaviVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DownloadUpdateDialog
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private WithEvents txtArchivo As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents labelInformation As System.Windows.Forms.Label
    Private WithEvents pictureBoxIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar As DevComponents.DotNetBar.Controls.ProgressBarX

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DownloadUpdateDialog))
        Me.txtArchivo = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.labelInformation = New System.Windows.Forms.Label()
        Me.pictureBoxIcon = New System.Windows.Forms.PictureBox()
        Me.ProgressBar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        CType(Me.pictureBoxIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtArchivo
        '
        Me.txtArchivo.AutoSize = True
        Me.txtArchivo.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtArchivo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtArchivo.Location = New System.Drawing.Point(184, 20)
        Me.txtArchivo.Name = "txtArchivo"
        Me.txtArchivo.Size = New System.Drawing.Size(55, 19)
        Me.txtArchivo.TabIndex = 9
        Me.txtArchivo.Text = "Archivo"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label1.Location = New System.Drawing.Point(82, 84)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(304, 19)
        Me.label1.TabIndex = 8
        Me.label1.Text = "(Al finalizar la descarga se reiniciará el programa)"
        '
        'labelInformation
        '
        Me.labelInformation.AutoSize = True
        Me.labelInformation.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.labelInformation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelInformation.Location = New System.Drawing.Point(82, 20)
        Me.labelInformation.Name = "labelInformation"
        Me.labelInformation.Size = New System.Drawing.Size(96, 19)
        Me.labelInformation.TabIndex = 7
        Me.labelInformation.Text = "Descargando: "
        '
        'pictureBoxIcon
        '
        Me.pictureBoxIcon.Image = Global.My.Resources.Resources.download_32
        Me.pictureBoxIcon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pictureBoxIcon.Location = New System.Drawing.Point(23, 20)
        Me.pictureBoxIcon.Name = "pictureBoxIcon"
        Me.pictureBoxIcon.Size = New System.Drawing.Size(53, 53)
        Me.pictureBoxIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictureBoxIcon.TabIndex = 5
        Me.pictureBoxIcon.TabStop = False
        '
        'ProgressBar
        '
        Me.ProgressBar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar.Location = New System.Drawing.Point(86, 50)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(359, 23)
        Me.ProgressBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2000
        Me.ProgressBar.TabIndex = 10
        Me.ProgressBar.Text = "ProgressBarX1"
        '
        'DownloadUpdateDialog
        '
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(468, 122)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.txtArchivo)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.labelInformation)
        Me.Controls.Add(Me.pictureBoxIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(484, 160)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(484, 160)
        Me.Name = "DownloadUpdateDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descarga de actualización en progreso"
        Me.TopMost = True
        CType(Me.pictureBoxIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
