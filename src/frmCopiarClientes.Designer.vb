<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopiarClientes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopiarClientes))
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.lblLeyenda = New DevComponents.DotNetBar.LabelX()
        Me.btnCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(260, 87)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 29)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnAceptar.TabIndex = 37
        Me.btnAceptar.Text = "&Aceptar"
        '
        'lblLeyenda
        '
        Me.lblLeyenda.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblLeyenda.Location = New System.Drawing.Point(11, 12)
        Me.lblLeyenda.Name = "lblLeyenda"
        Me.lblLeyenda.Size = New System.Drawing.Size(333, 20)
        Me.lblLeyenda.TabIndex = 38
        Me.lblLeyenda.Text = "Selecciona a que empresa desea copiar los clientes seleccionados."
        Me.lblLeyenda.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.lblLeyenda.WordWrap = True
        '
        'btnCerrar
        '
        Me.btnCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCerrar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCerrar.Location = New System.Drawing.Point(166, 87)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(88, 29)
        Me.btnCerrar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnCerrar.TabIndex = 41
        Me.btnCerrar.Text = "&Cerrar"
        '
        'cbxEmpresa
        '
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 14
        Me.cbxEmpresa.Location = New System.Drawing.Point(27, 38)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(301, 20)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cbxEmpresa.TabIndex = 42
        '
        'frmCopiarClientes
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCerrar
        Me.ClientSize = New System.Drawing.Size(360, 128)
        Me.Controls.Add(Me.cbxEmpresa)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.lblLeyenda)
        Me.Controls.Add(Me.btnAceptar)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopiarClientes"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copiar clientes a otra empresa"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblLeyenda As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCerrar As DevComponents.DotNetBar.ButtonX
    Public WithEvents cbxEmpresa As DevComponents.DotNetBar.Controls.ComboBoxEx
End Class
