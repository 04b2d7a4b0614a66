Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImpresorasControl
    Inherits System.Windows.Forms.UserControl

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
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.lblTitulo = New DevComponents.DotNetBar.LabelX()
        Me.dgvImpresoras = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.saveButton = New DevComponents.DotNetBar.ButtonX()
        Me.colSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImpresora = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.panelEx1.SuspendLayout()
        CType(Me.dgvImpresoras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.lblTitulo)
        Me.panelEx1.Controls.Add(Me.dgvImpresoras)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.saveButton)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(532, 397)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitulo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(400, 23)
        Me.lblTitulo.Text = "Impresoras por serie"
        Me.lblTitulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'dgvImpresoras
        '
        Me.dgvImpresoras.AutoGenerateColumns = False
        Me.dgvImpresoras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImpresoras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSerie, Me.colImpresora})
        Me.dgvImpresoras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvImpresoras.MultiSelect = False
        Me.dgvImpresoras.Location = New System.Drawing.Point(12, 41)
        Me.dgvImpresoras.Name = "dgvImpresoras"
        Me.dgvImpresoras.Size = New System.Drawing.Size(500, 300)
        Me.dgvImpresoras.AllowUserToAddRows = True
        Me.dgvImpresoras.AllowUserToDeleteRows = True
        Me.dgvImpresoras.ReadOnly = False
        Me.dgvImpresoras.TabIndex = 0
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(420, 355)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(95, 28)
        Me.cancelButton.Text = "Cancelar"
        Me.cancelButton.TabIndex = 1
        '
        'saveButton
        '
        Me.saveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.saveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.saveButton.Location = New System.Drawing.Point(314, 355)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(95, 28)
        Me.saveButton.Text = "Guardar"
        Me.saveButton.TabIndex = 2
        '
        'colSerie
        '
        Me.colSerie.DataPropertyName = "serie"
        Me.colSerie.HeaderText = "Serie"
        Me.colSerie.Name = "colSerie"
        Me.colSerie.Width = 150
        '
        'colImpresora
        '
        Me.colImpresora.DataPropertyName = "impresora"
        Me.colImpresora.HeaderText = "Impresora"
        Me.colImpresora.Name = "colImpresora"
        Me.colImpresora.Width = 300
        '
        'ImpresorasControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelEx1)
        Me.Name = "ImpresorasControl"
        Me.Size = New System.Drawing.Size(532, 397)
        Me.panelEx1.ResumeLayout(False)
        CType(Me.dgvImpresoras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblTitulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvImpresoras As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents cancelButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents saveButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents colSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImpresora As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
End Namespace
