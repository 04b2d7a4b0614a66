<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class UpdateForm
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateForm))
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pictureBoxIcon = New System.Windows.Forms.PictureBox()
        Me.labelDescription = New System.Windows.Forms.Label()
        Me.labelUpdate = New System.Windows.Forms.Label()
        Me.buttonUpdate = New System.Windows.Forms.Button()
        Me.buttonSkip = New System.Windows.Forms.Button()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBoxIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureBox1
        '
        Me.pictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pictureBox1.Location = New System.Drawing.Point(477, 18)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(153, 145)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureBox1.TabIndex = 15
        Me.pictureBox1.TabStop = False
        '
        'pictureBoxIcon
        '
        Me.pictureBoxIcon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pictureBoxIcon.Location = New System.Drawing.Point(11, 12)
        Me.pictureBoxIcon.Name = "pictureBoxIcon"
        Me.pictureBoxIcon.Size = New System.Drawing.Size(56, 56)
        Me.pictureBoxIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictureBoxIcon.TabIndex = 14
        Me.pictureBoxIcon.TabStop = False
        '
        'labelDescription
        '
        Me.labelDescription.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.labelDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelDescription.Location = New System.Drawing.Point(73, 50)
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
        Me.labelUpdate.Location = New System.Drawing.Point(73, 12)
        Me.labelUpdate.MaximumSize = New System.Drawing.Size(398, 38)
        Me.labelUpdate.Name = "labelUpdate"
        Me.labelUpdate.Size = New System.Drawing.Size(398, 38)
        Me.labelUpdate.TabIndex = 12
        Me.labelUpdate.Text = "Una nueva versión de {0} está disponible!"
        '
        'buttonUpdate
        '
        Me.buttonUpdate.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.buttonUpdate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.buttonUpdate.Location = New System.Drawing.Point(389, 180)
        Me.buttonUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.buttonUpdate.Name = "buttonUpdate"
        Me.buttonUpdate.Size = New System.Drawing.Size(241, 28)
        Me.buttonUpdate.TabIndex = 11
        Me.buttonUpdate.Text = "Actualizar"
        Me.buttonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.buttonUpdate.UseVisualStyleBackColor = True
        '
        'buttonSkip
        '
        Me.buttonSkip.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.buttonSkip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.buttonSkip.Location = New System.Drawing.Point(157, 180)
        Me.buttonSkip.Margin = New System.Windows.Forms.Padding(2)
        Me.buttonSkip.Name = "buttonSkip"
        Me.buttonSkip.Size = New System.Drawing.Size(228, 28)
        Me.buttonSkip.TabIndex = 10
        Me.buttonSkip.Text = "Mantener versión actual"
        Me.buttonSkip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonSkip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.buttonSkip.UseVisualStyleBackColor = True
        '
        'UpdateForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 234)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.pictureBoxIcon)
        Me.Controls.Add(Me.labelDescription)
        Me.Controls.Add(Me.labelUpdate)
        Me.Controls.Add(Me.buttonUpdate)
        Me.Controls.Add(Me.buttonSkip)
        Me.Name = "UpdateForm"
        Me.Text = "UpdateForm"
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBoxIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents pictureBoxIcon As System.Windows.Forms.PictureBox
    Private WithEvents labelDescription As System.Windows.Forms.Label
    Private WithEvents labelUpdate As System.Windows.Forms.Label
    Private WithEvents buttonUpdate As System.Windows.Forms.Button
    Private WithEvents buttonSkip As System.Windows.Forms.Button
End Class
