<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeparacion
    Inherits DevComponents.DotNetBar.Metro.MetroForm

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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtIngresoNoAumulable = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.txtIngresoAcumulable = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtUltimoSueldoMensual = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtAnyosServicio = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTotalPagado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Total pagado:"
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 40)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(136, 23)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Num. Años de Servicio:"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(12, 68)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(136, 23)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Último Sueldo Mensual"
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 96)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(136, 23)
        Me.LabelX4.TabIndex = 6
        Me.LabelX4.Text = "Ingreso Acumulable"
        '
        'txtIngresoNoAumulable
        '
        Me.txtIngresoNoAumulable.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtIngresoNoAumulable.Border.Class = "TextBoxBorder"
        Me.txtIngresoNoAumulable.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIngresoNoAumulable.ForeColor = System.Drawing.Color.Black
        Me.txtIngresoNoAumulable.Location = New System.Drawing.Point(154, 127)
        Me.txtIngresoNoAumulable.Name = "txtIngresoNoAumulable"
        Me.txtIngresoNoAumulable.Size = New System.Drawing.Size(100, 22)
        Me.txtIngresoNoAumulable.TabIndex = 9
        Me.txtIngresoNoAumulable.Text = "$0.00"
        Me.txtIngresoNoAumulable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(12, 124)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(136, 23)
        Me.LabelX5.TabIndex = 8
        Me.LabelX5.Text = "Ingreso No Acumulable"
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnAceptar.Location = New System.Drawing.Point(179, 189)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnAceptar.TabIndex = 10
        Me.btnAceptar.Text = "&Aceptar"
        '
        'txtIngresoAcumulable
        '
        Me.txtIngresoAcumulable.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtIngresoAcumulable.Border.Class = "TextBoxBorder"
        Me.txtIngresoAcumulable.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIngresoAcumulable.ForeColor = System.Drawing.Color.Black
        Me.txtIngresoAcumulable.Location = New System.Drawing.Point(154, 99)
        Me.txtIngresoAcumulable.Name = "txtIngresoAcumulable"
        Me.txtIngresoAcumulable.Size = New System.Drawing.Size(100, 22)
        Me.txtIngresoAcumulable.TabIndex = 7
        Me.txtIngresoAcumulable.Text = "$0.00"
        Me.txtIngresoAcumulable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUltimoSueldoMensual
        '
        Me.txtUltimoSueldoMensual.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtUltimoSueldoMensual.Border.Class = "TextBoxBorder"
        Me.txtUltimoSueldoMensual.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUltimoSueldoMensual.ForeColor = System.Drawing.Color.Black
        Me.txtUltimoSueldoMensual.Location = New System.Drawing.Point(154, 71)
        Me.txtUltimoSueldoMensual.Name = "txtUltimoSueldoMensual"
        Me.txtUltimoSueldoMensual.Size = New System.Drawing.Size(100, 22)
        Me.txtUltimoSueldoMensual.TabIndex = 5
        Me.txtUltimoSueldoMensual.Text = "$0.00"
        Me.txtUltimoSueldoMensual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAnyosServicio
        '
        Me.txtAnyosServicio.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtAnyosServicio.Border.Class = "TextBoxBorder"
        Me.txtAnyosServicio.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAnyosServicio.ForeColor = System.Drawing.Color.Black
        Me.txtAnyosServicio.Location = New System.Drawing.Point(154, 43)
        Me.txtAnyosServicio.Name = "txtAnyosServicio"
        Me.txtAnyosServicio.Size = New System.Drawing.Size(100, 22)
        Me.txtAnyosServicio.TabIndex = 3
        Me.txtAnyosServicio.Text = "1"
        Me.txtAnyosServicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalPagado
        '
        Me.txtTotalPagado.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtTotalPagado.Border.Class = "TextBoxBorder"
        Me.txtTotalPagado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTotalPagado.ForeColor = System.Drawing.Color.Black
        Me.txtTotalPagado.Location = New System.Drawing.Point(154, 15)
        Me.txtTotalPagado.Name = "txtTotalPagado"
        Me.txtTotalPagado.Size = New System.Drawing.Size(100, 22)
        Me.txtTotalPagado.TabIndex = 1
        Me.txtTotalPagado.Text = "$0.00"
        Me.txtTotalPagado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmSeparacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 224)
        Me.Controls.Add(Me.txtTotalPagado)
        Me.Controls.Add(Me.txtAnyosServicio)
        Me.Controls.Add(Me.txtUltimoSueldoMensual)
        Me.Controls.Add(Me.txtIngresoAcumulable)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.txtIngresoNoAumulable)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSeparacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Separación indemnización"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtIngresoNoAumulable As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtIngresoAcumulable As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtUltimoSueldoMensual As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtAnyosServicio As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtTotalPagado As DevComponents.DotNetBar.Controls.TextBoxX
End Class
