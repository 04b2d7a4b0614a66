<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConstructor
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.rdbTipoEstimacion = New System.Windows.Forms.RadioButton()
        Me.rdbTipoAnticipo = New System.Windows.Forms.RadioButton()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumeroContrato = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.dtpFechaContrato = New System.Windows.Forms.DateTimePicker()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumeroObra = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreObra = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtUbicacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.dtpContratoInicio = New System.Windows.Forms.DateTimePicker()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.dtpContratoFin = New System.Windows.Forms.DateTimePicker()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.dtpEstimacionDel = New System.Windows.Forms.DateTimePicker()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.dtpEstimacionAl = New System.Windows.Forms.DateTimePicker()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtImporteIVA = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.txtAnticipoOriginal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFirma1 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreContratista = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFirma2 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreSrioDesarrollo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFirma3 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreSrioPlaneacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFirma4 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreSrioFinanzas = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFirma5 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreOtros = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnCancelar = New DevComponents.DotNetBar.ButtonX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(120, 23)
        Me.LabelX1.Text = "Tipo:"
        '
        'rdbTipoEstimacion
        '
        Me.rdbTipoEstimacion.Location = New System.Drawing.Point(136, 12)
        Me.rdbTipoEstimacion.Name = "rdbTipoEstimacion"
        Me.rdbTipoEstimacion.Size = New System.Drawing.Size(150, 23)
        Me.rdbTipoEstimacion.Text = "Estimación"
        Me.rdbTipoEstimacion.Checked = True
        Me.rdbTipoEstimacion.TabIndex = 0
        '
        'rdbTipoAnticipo
        '
        Me.rdbTipoAnticipo.Location = New System.Drawing.Point(296, 12)
        Me.rdbTipoAnticipo.Name = "rdbTipoAnticipo"
        Me.rdbTipoAnticipo.Size = New System.Drawing.Size(150, 23)
        Me.rdbTipoAnticipo.Text = "Anticipo"
        Me.rdbTipoAnticipo.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 41)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(120, 23)
        Me.LabelX2.Text = "Número de contrato:"
        '
        'txtNumeroContrato
        '
        Me.txtNumeroContrato.Border.Class = "TextBoxBorder"
        Me.txtNumeroContrato.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroContrato.Location = New System.Drawing.Point(136, 41)
        Me.txtNumeroContrato.Name = "txtNumeroContrato"
        Me.txtNumeroContrato.Size = New System.Drawing.Size(150, 23)
        Me.txtNumeroContrato.TabIndex = 2
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(296, 41)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(110, 23)
        Me.LabelX3.Text = "Fecha de contrato:"
        '
        'dtpFechaContrato
        '
        Me.dtpFechaContrato.Location = New System.Drawing.Point(410, 41)
        Me.dtpFechaContrato.Name = "dtpFechaContrato"
        Me.dtpFechaContrato.Size = New System.Drawing.Size(150, 23)
        Me.dtpFechaContrato.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFechaContrato.TabIndex = 3
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 70)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(120, 23)
        Me.LabelX4.Text = "Número de obra:"
        '
        'txtNumeroObra
        '
        Me.txtNumeroObra.Border.Class = "TextBoxBorder"
        Me.txtNumeroObra.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroObra.Location = New System.Drawing.Point(136, 70)
        Me.txtNumeroObra.Name = "txtNumeroObra"
        Me.txtNumeroObra.Size = New System.Drawing.Size(150, 23)
        Me.txtNumeroObra.TabIndex = 4
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(12, 99)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(120, 23)
        Me.LabelX5.Text = "Nombre de la obra:"
        '
        'txtNombreObra
        '
        Me.txtNombreObra.Border.Class = "TextBoxBorder"
        Me.txtNombreObra.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreObra.Location = New System.Drawing.Point(136, 99)
        Me.txtNombreObra.Name = "txtNombreObra"
        Me.txtNombreObra.Size = New System.Drawing.Size(424, 23)
        Me.txtNombreObra.TabIndex = 5
        '
        'LabelX6
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(12, 128)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(120, 23)
        Me.LabelX6.Text = "Ubicación:"
        '
        'txtUbicacion
        '
        Me.txtUbicacion.Border.Class = "TextBoxBorder"
        Me.txtUbicacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUbicacion.Location = New System.Drawing.Point(136, 128)
        Me.txtUbicacion.Name = "txtUbicacion"
        Me.txtUbicacion.Size = New System.Drawing.Size(424, 23)
        Me.txtUbicacion.TabIndex = 6
        '
        'LabelX7
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(12, 157)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(120, 23)
        Me.LabelX7.Text = "Inicio del contrato:"
        '
        'dtpContratoInicio
        '
        Me.dtpContratoInicio.Location = New System.Drawing.Point(136, 157)
        Me.dtpContratoInicio.Name = "dtpContratoInicio"
        Me.dtpContratoInicio.Size = New System.Drawing.Size(150, 23)
        Me.dtpContratoInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpContratoInicio.TabIndex = 7
        '
        'LabelX8
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(296, 157)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(110, 23)
        Me.LabelX8.Text = "Fin del contrato:"
        '
        'dtpContratoFin
        '
        Me.dtpContratoFin.Location = New System.Drawing.Point(410, 157)
        Me.dtpContratoFin.Name = "dtpContratoFin"
        Me.dtpContratoFin.Size = New System.Drawing.Size(150, 23)
        Me.dtpContratoFin.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpContratoFin.TabIndex = 8
        '
        'LabelX9
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(12, 186)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(120, 23)
        Me.LabelX9.Text = "Estimación del:"
        '
        'dtpEstimacionDel
        '
        Me.dtpEstimacionDel.Location = New System.Drawing.Point(136, 186)
        Me.dtpEstimacionDel.Name = "dtpEstimacionDel"
        Me.dtpEstimacionDel.Size = New System.Drawing.Size(150, 23)
        Me.dtpEstimacionDel.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEstimacionDel.TabIndex = 9
        '
        'LabelX10
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(296, 186)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(110, 23)
        Me.LabelX10.Text = "al:"
        '
        'dtpEstimacionAl
        '
        Me.dtpEstimacionAl.Location = New System.Drawing.Point(410, 186)
        Me.dtpEstimacionAl.Name = "dtpEstimacionAl"
        Me.dtpEstimacionAl.Size = New System.Drawing.Size(150, 23)
        Me.dtpEstimacionAl.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEstimacionAl.TabIndex = 10
        '
        'LabelX11
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(12, 215)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(120, 23)
        Me.LabelX11.Text = "Importe con IVA:"
        '
        'txtImporteIVA
        '
        Me.txtImporteIVA.Border.Class = "TextBoxBorder"
        Me.txtImporteIVA.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtImporteIVA.Location = New System.Drawing.Point(136, 215)
        Me.txtImporteIVA.Name = "txtImporteIVA"
        Me.txtImporteIVA.Size = New System.Drawing.Size(150, 23)
        Me.txtImporteIVA.Text = "0"
        Me.txtImporteIVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtImporteIVA.TabIndex = 11
        '
        'LabelX12
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(296, 215)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(110, 23)
        Me.LabelX12.Text = "Anticipo original:"
        '
        'txtAnticipoOriginal
        '
        Me.txtAnticipoOriginal.Border.Class = "TextBoxBorder"
        Me.txtAnticipoOriginal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAnticipoOriginal.Location = New System.Drawing.Point(410, 215)
        Me.txtAnticipoOriginal.Name = "txtAnticipoOriginal"
        Me.txtAnticipoOriginal.Size = New System.Drawing.Size(150, 23)
        Me.txtAnticipoOriginal.Text = "0"
        Me.txtAnticipoOriginal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAnticipoOriginal.TabIndex = 12
        '
        'lblFirma1
        '
        Me.lblFirma1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFirma1.Location = New System.Drawing.Point(12, 244)
        Me.lblFirma1.Name = "lblFirma1"
        Me.lblFirma1.Size = New System.Drawing.Size(200, 23)
        Me.lblFirma1.Text = "CONTRATISTA"
        '
        'txtNombreContratista
        '
        Me.txtNombreContratista.Border.Class = "TextBoxBorder"
        Me.txtNombreContratista.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreContratista.Location = New System.Drawing.Point(216, 244)
        Me.txtNombreContratista.Name = "txtNombreContratista"
        Me.txtNombreContratista.Size = New System.Drawing.Size(344, 23)
        Me.txtNombreContratista.TabIndex = 13
        '
        'lblFirma2
        '
        Me.lblFirma2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFirma2.Location = New System.Drawing.Point(12, 273)
        Me.lblFirma2.Name = "lblFirma2"
        Me.lblFirma2.Size = New System.Drawing.Size(200, 23)
        Me.lblFirma2.Text = "SECRETARIO DE DESARROLLO"
        '
        'txtNombreSrioDesarrollo
        '
        Me.txtNombreSrioDesarrollo.Border.Class = "TextBoxBorder"
        Me.txtNombreSrioDesarrollo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreSrioDesarrollo.Location = New System.Drawing.Point(216, 273)
        Me.txtNombreSrioDesarrollo.Name = "txtNombreSrioDesarrollo"
        Me.txtNombreSrioDesarrollo.Size = New System.Drawing.Size(344, 23)
        Me.txtNombreSrioDesarrollo.TabIndex = 14
        '
        'lblFirma3
        '
        Me.lblFirma3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFirma3.Location = New System.Drawing.Point(12, 302)
        Me.lblFirma3.Name = "lblFirma3"
        Me.lblFirma3.Size = New System.Drawing.Size(200, 23)
        Me.lblFirma3.Text = "SECRETARIO DE PLANEACIÓN"
        '
        'txtNombreSrioPlaneacion
        '
        Me.txtNombreSrioPlaneacion.Border.Class = "TextBoxBorder"
        Me.txtNombreSrioPlaneacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreSrioPlaneacion.Location = New System.Drawing.Point(216, 302)
        Me.txtNombreSrioPlaneacion.Name = "txtNombreSrioPlaneacion"
        Me.txtNombreSrioPlaneacion.Size = New System.Drawing.Size(344, 23)
        Me.txtNombreSrioPlaneacion.TabIndex = 15
        '
        'lblFirma4
        '
        Me.lblFirma4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFirma4.Location = New System.Drawing.Point(12, 331)
        Me.lblFirma4.Name = "lblFirma4"
        Me.lblFirma4.Size = New System.Drawing.Size(200, 23)
        Me.lblFirma4.Text = "SECRETARIO DE FINANZAS"
        '
        'txtNombreSrioFinanzas
        '
        Me.txtNombreSrioFinanzas.Border.Class = "TextBoxBorder"
        Me.txtNombreSrioFinanzas.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreSrioFinanzas.Location = New System.Drawing.Point(216, 331)
        Me.txtNombreSrioFinanzas.Name = "txtNombreSrioFinanzas"
        Me.txtNombreSrioFinanzas.Size = New System.Drawing.Size(344, 23)
        Me.txtNombreSrioFinanzas.TabIndex = 16
        '
        'lblFirma5
        '
        Me.lblFirma5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFirma5.Location = New System.Drawing.Point(12, 360)
        Me.lblFirma5.Name = "lblFirma5"
        Me.lblFirma5.Size = New System.Drawing.Size(200, 23)
        Me.lblFirma5.Text = "OTROS"
        '
        'txtNombreOtros
        '
        Me.txtNombreOtros.Border.Class = "TextBoxBorder"
        Me.txtNombreOtros.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreOtros.Location = New System.Drawing.Point(216, 360)
        Me.txtNombreOtros.Name = "txtNombreOtros"
        Me.txtNombreOtros.Size = New System.Drawing.Size(344, 23)
        Me.txtNombreOtros.TabIndex = 17
        '
        'btnCancelar
        '
        Me.btnCancelar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancelar.Location = New System.Drawing.Point(468, 397)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(95, 28)
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TabIndex = 18
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAceptar.Location = New System.Drawing.Point(362, 397)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(95, 28)
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.TabIndex = 19
        '
        'frmConstructor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 439)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.rdbTipoEstimacion)
        Me.Controls.Add(Me.rdbTipoAnticipo)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtNumeroContrato)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.dtpFechaContrato)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.txtNumeroObra)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.txtNombreObra)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.txtUbicacion)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.dtpContratoInicio)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.dtpContratoFin)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.dtpEstimacionDel)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.dtpEstimacionAl)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.txtImporteIVA)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.txtAnticipoOriginal)
        Me.Controls.Add(Me.lblFirma1)
        Me.Controls.Add(Me.txtNombreContratista)
        Me.Controls.Add(Me.lblFirma2)
        Me.Controls.Add(Me.txtNombreSrioDesarrollo)
        Me.Controls.Add(Me.lblFirma3)
        Me.Controls.Add(Me.txtNombreSrioPlaneacion)
        Me.Controls.Add(Me.lblFirma4)
        Me.Controls.Add(Me.txtNombreSrioFinanzas)
        Me.Controls.Add(Me.lblFirma5)
        Me.Controls.Add(Me.txtNombreOtros)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConstructor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Datos de la obra"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents rdbTipoEstimacion As System.Windows.Forms.RadioButton
    Friend WithEvents rdbTipoAnticipo As System.Windows.Forms.RadioButton
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNumeroContrato As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpFechaContrato As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNumeroObra As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreObra As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtUbicacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpContratoInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpContratoFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpEstimacionDel As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpEstimacionAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtImporteIVA As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAnticipoOriginal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFirma1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreContratista As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFirma2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreSrioDesarrollo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFirma3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreSrioPlaneacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFirma4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreSrioFinanzas As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFirma5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNombreOtros As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnCancelar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
End Class
