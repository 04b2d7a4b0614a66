Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportacionXmlsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportacionXmlsControl))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbCarpetaXml = New DevComponents.DotNetBar.LabelX
        Me.txtCarpetaXML = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.pgbProgreso = New DevComponents.DotNetBar.Controls.ProgressBarX
        Me.btnBuscarCarpeta = New DevComponents.DotNetBar.ButtonX
        Me.chbSinContrasena = New System.Windows.Forms.CheckBox
        Me.dgvXML = New DevComponents.DotNetBar.Controls.DataGridViewX
        Me.dataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.dataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblBD = New DevComponents.DotNetBar.LabelX
        Me.btnBuscarBD = New DevComponents.DotNetBar.ButtonX
        Me.txtBD = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.imgen = New System.Windows.Forms.DataGridViewImageColumn
        Me.estatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.numero = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.proceso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.btnSalir = New DevComponents.DotNetBar.ButtonX
        Me.btnImportar = New DevComponents.DotNetBar.ButtonX
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvXML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lbCarpetaXml)
        Me.GroupBox1.Controls.Add(Me.txtCarpetaXML)
        Me.GroupBox1.Controls.Add(Me.pgbProgreso)
        Me.GroupBox1.Controls.Add(Me.btnBuscarCarpeta)
        Me.GroupBox1.Controls.Add(Me.chbSinContrasena)
        Me.GroupBox1.Controls.Add(Me.dgvXML)
        Me.GroupBox1.Controls.Add(Me.lblBD)
        Me.GroupBox1.Controls.Add(Me.btnBuscarBD)
        Me.GroupBox1.Controls.Add(Me.txtBD)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(580, 456)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Agregar XML"
        '
        'lbCarpetaXml
        '
        '
        '
        '
        Me.lbCarpetaXml.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbCarpetaXml.Location = New System.Drawing.Point(9, 48)
        Me.lbCarpetaXml.Name = "lbCarpetaXml"
        Me.lbCarpetaXml.Size = New System.Drawing.Size(75, 23)
        Me.lbCarpetaXml.TabIndex = 13
        Me.lbCarpetaXml.Text = "Ruta Xml"
        '
        'txtCarpetaXML
        '
        Me.txtCarpetaXML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarpetaXML.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCarpetaXML.Border.Class = "TextBoxBorder"
        Me.txtCarpetaXML.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCarpetaXML.ForeColor = System.Drawing.Color.Black
        Me.txtCarpetaXML.Location = New System.Drawing.Point(90, 48)
        Me.txtCarpetaXML.Name = "txtCarpetaXML"
        Me.txtCarpetaXML.Size = New System.Drawing.Size(403, 20)
        Me.txtCarpetaXML.TabIndex = 14
        '
        'pgbProgreso
        '
        Me.pgbProgreso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.pgbProgreso.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pgbProgreso.Location = New System.Drawing.Point(6, 404)
        Me.pgbProgreso.Name = "pgbProgreso"
        Me.pgbProgreso.Size = New System.Drawing.Size(568, 23)
        Me.pgbProgreso.TabIndex = 1
        Me.pgbProgreso.Text = "progressBarX1"
        '
        'btnBuscarCarpeta
        '
        Me.btnBuscarCarpeta.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBuscarCarpeta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarCarpeta.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBuscarCarpeta.Image = Global.My.Resources.Resources.Buscar1
        Me.btnBuscarCarpeta.Location = New System.Drawing.Point(499, 47)
        Me.btnBuscarCarpeta.Name = "btnBuscarCarpeta"
        Me.btnBuscarCarpeta.Size = New System.Drawing.Size(75, 23)
        Me.btnBuscarCarpeta.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnBuscarCarpeta.TabIndex = 15
        Me.btnBuscarCarpeta.Text = "Buscar"
        '
        'chbSinContrasena
        '
        Me.chbSinContrasena.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbSinContrasena.AutoSize = True
        Me.chbSinContrasena.Location = New System.Drawing.Point(9, 433)
        Me.chbSinContrasena.Name = "chbSinContrasena"
        Me.chbSinContrasena.Size = New System.Drawing.Size(98, 17)
        Me.chbSinContrasena.TabIndex = 14
        Me.chbSinContrasena.Text = "Sin Contraseña"
        Me.chbSinContrasena.UseVisualStyleBackColor = True
        '
        'dgvXML
        '
        Me.dgvXML.AllowUserToAddRows = False
        Me.dgvXML.AllowUserToDeleteRows = False
        Me.dgvXML.AllowUserToOrderColumns = True
        Me.dgvXML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvXML.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvXML.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvXML.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewImageColumn1, Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn2, Me.dataGridViewTextBoxColumn3})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvXML.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvXML.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvXML.Location = New System.Drawing.Point(6, 89)
        Me.dgvXML.Name = "dgvXML"
        Me.dgvXML.RowHeadersWidth = 20
        Me.dgvXML.Size = New System.Drawing.Size(568, 309)
        Me.dgvXML.TabIndex = 1
        '
        'dataGridViewImageColumn1
        '
        Me.dataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dataGridViewImageColumn1.FillWeight = 10.0!
        Me.dataGridViewImageColumn1.HeaderText = ""
        Me.dataGridViewImageColumn1.Image = CType(resources.GetObject("dataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.dataGridViewImageColumn1.Name = "dataGridViewImageColumn1"
        Me.dataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dataGridViewImageColumn1.Width = 19
        '
        'dataGridViewTextBoxColumn1
        '
        Me.dataGridViewTextBoxColumn1.HeaderText = "Estado"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn1.Visible = False
        '
        'dataGridViewTextBoxColumn2
        '
        Me.dataGridViewTextBoxColumn2.HeaderText = "No."
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn2.Visible = False
        '
        'dataGridViewTextBoxColumn3
        '
        Me.dataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dataGridViewTextBoxColumn3.FillWeight = 93.24873!
        Me.dataGridViewTextBoxColumn3.HeaderText = "Proceso"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        '
        'lblBD
        '
        '
        '
        '
        Me.lblBD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBD.Location = New System.Drawing.Point(9, 19)
        Me.lblBD.Name = "lblBD"
        Me.lblBD.Size = New System.Drawing.Size(75, 23)
        Me.lblBD.TabIndex = 10
        Me.lblBD.Text = "Base de Datos"
        '
        'btnBuscarBD
        '
        Me.btnBuscarBD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBuscarBD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarBD.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBuscarBD.Image = Global.My.Resources.Resources.Buscar1
        Me.btnBuscarBD.Location = New System.Drawing.Point(499, 18)
        Me.btnBuscarBD.Name = "btnBuscarBD"
        Me.btnBuscarBD.Size = New System.Drawing.Size(75, 23)
        Me.btnBuscarBD.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnBuscarBD.TabIndex = 11
        Me.btnBuscarBD.Text = "Buscar"
        '
        'txtBD
        '
        Me.txtBD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBD.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtBD.Border.Class = "TextBoxBorder"
        Me.txtBD.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBD.ForeColor = System.Drawing.Color.Black
        Me.txtBD.Location = New System.Drawing.Point(90, 19)
        Me.txtBD.Name = "txtBD"
        Me.txtBD.Size = New System.Drawing.Size(403, 20)
        Me.txtBD.TabIndex = 12
        '
        'imgen
        '
        Me.imgen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.imgen.FillWeight = 10.0!
        Me.imgen.HeaderText = ""
        Me.imgen.Name = "imgen"
        Me.imgen.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.imgen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'estatus
        '
        Me.estatus.HeaderText = "Estado"
        Me.estatus.Name = "estatus"
        Me.estatus.Visible = False
        '
        'numero
        '
        Me.numero.HeaderText = "No."
        Me.numero.Name = "numero"
        Me.numero.Visible = False
        '
        'proceso
        '
        Me.proceso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.proceso.HeaderText = "Proceso"
        Me.proceso.Name = "proceso"
        '
        'LabelX14
        '
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.Location = New System.Drawing.Point(14, 3)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(266, 37)
        Me.LabelX14.TabIndex = 0
        Me.LabelX14.Text = "Importación de XMLs"
        '
        'btnSalir
        '
        Me.btnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.Location = New System.Drawing.Point(484, 518)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(110, 25)
        Me.btnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnSalir.TabIndex = 8
        Me.btnSalir.Text = "Salir"
        '
        'btnImportar
        '
        Me.btnImportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnImportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnImportar.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.btnImportar.Location = New System.Drawing.Point(368, 518)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(110, 25)
        Me.btnImportar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnImportar.TabIndex = 7
        Me.btnImportar.Text = "Importar"
        '
        'ImportacionXmlsControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnImportar)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(611, 551)
        Me.Name = "ImportacionXmlsControl"
        Me.Size = New System.Drawing.Size(611, 551)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvXML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnSalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnImportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents imgen As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents estatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents proceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pgbProgreso As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents folderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents dgvXML As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents dataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents chbSinContrasena As System.Windows.Forms.CheckBox
    Friend WithEvents dataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents lbCarpetaXml As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCarpetaXML As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents btnBuscarCarpeta As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblBD As DevComponents.DotNetBar.LabelX
    Public WithEvents btnBuscarBD As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtBD As DevComponents.DotNetBar.Controls.TextBoxX
End Class
End Namespace
