Namespace MetroBill
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampControl2
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.txtValidoHasta = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.txtValidoDesde = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.txtVersion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtRFCEmisor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtNumeroDeSerieCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.btnGuardarXML = New DevComponents.DotNetBar.ButtonX()
        Me.btnSellar = New DevComponents.DotNetBar.ButtonX()
        Me.btnConvertir = New DevComponents.DotNetBar.ButtonX()
        Me.btnXML = New DevComponents.DotNetBar.ButtonX()
        Me.btnLlavePrivada = New DevComponents.DotNetBar.ButtonX()
        Me.btnCertificado = New DevComponents.DotNetBar.ButtonX()
        Me.txtXMLResultante = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtCadenaOriginal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtVistaPreviaXML = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtArchivoXML = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblPersona = New DevComponents.DotNetBar.LabelX()
        Me.txtConfirmacion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFolioCURP = New DevComponents.DotNetBar.LabelX()
        Me.cancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.labelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtContrasena = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.labelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtLlavePrivada = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.txtArchivoCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.panelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panelEx1.Controls.Add(Me.txtValidoHasta)
        Me.panelEx1.Controls.Add(Me.LabelX12)
        Me.panelEx1.Controls.Add(Me.txtValidoDesde)
        Me.panelEx1.Controls.Add(Me.LabelX10)
        Me.panelEx1.Controls.Add(Me.txtVersion)
        Me.panelEx1.Controls.Add(Me.LabelX9)
        Me.panelEx1.Controls.Add(Me.txtCertificado)
        Me.panelEx1.Controls.Add(Me.LabelX8)
        Me.panelEx1.Controls.Add(Me.txtRFCEmisor)
        Me.panelEx1.Controls.Add(Me.LabelX6)
        Me.panelEx1.Controls.Add(Me.txtNumeroDeSerieCertificado)
        Me.panelEx1.Controls.Add(Me.LabelX3)
        Me.panelEx1.Controls.Add(Me.btnGuardarXML)
        Me.panelEx1.Controls.Add(Me.btnSellar)
        Me.panelEx1.Controls.Add(Me.btnConvertir)
        Me.panelEx1.Controls.Add(Me.btnXML)
        Me.panelEx1.Controls.Add(Me.btnLlavePrivada)
        Me.panelEx1.Controls.Add(Me.btnCertificado)
        Me.panelEx1.Controls.Add(Me.txtXMLResultante)
        Me.panelEx1.Controls.Add(Me.LabelX11)
        Me.panelEx1.Controls.Add(Me.txtCadenaOriginal)
        Me.panelEx1.Controls.Add(Me.LabelX7)
        Me.panelEx1.Controls.Add(Me.txtVistaPreviaXML)
        Me.panelEx1.Controls.Add(Me.LabelX1)
        Me.panelEx1.Controls.Add(Me.txtArchivoXML)
        Me.panelEx1.Controls.Add(Me.lblPersona)
        Me.panelEx1.Controls.Add(Me.txtConfirmacion)
        Me.panelEx1.Controls.Add(Me.lblFolioCURP)
        Me.panelEx1.Controls.Add(Me.cancelButton)
        Me.panelEx1.Controls.Add(Me.labelX5)
        Me.panelEx1.Controls.Add(Me.labelX4)
        Me.panelEx1.Controls.Add(Me.txtContrasena)
        Me.panelEx1.Controls.Add(Me.labelX2)
        Me.panelEx1.Controls.Add(Me.txtLlavePrivada)
        Me.panelEx1.Controls.Add(Me.lblNombre)
        Me.panelEx1.Controls.Add(Me.txtArchivoCertificado)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(500, 450)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.panelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.TabIndex = 0
        '
        'txtValidoHasta
        '
        Me.txtValidoHasta.BackColor = System.Drawing.Color.LemonChiffon
        '
        '
        '
        Me.txtValidoHasta.Border.Class = "TextBoxBorder"
        Me.txtValidoHasta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValidoHasta.ForeColor = System.Drawing.Color.Black
        Me.txtValidoHasta.Location = New System.Drawing.Point(247, 104)
        Me.txtValidoHasta.Name = "txtValidoHasta"
        Me.txtValidoHasta.Size = New System.Drawing.Size(100, 22)
        Me.txtValidoHasta.TabIndex = 11
        '
        'LabelX12
        '
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(203, 103)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(38, 23)
        Me.LabelX12.TabIndex = 10
        Me.LabelX12.Text = "Hasta:"
        '
        'txtValidoDesde
        '
        Me.txtValidoDesde.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtValidoDesde.Border.Class = "TextBoxBorder"
        Me.txtValidoDesde.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValidoDesde.ForeColor = System.Drawing.Color.Black
        Me.txtValidoDesde.Location = New System.Drawing.Point(97, 104)
        Me.txtValidoDesde.Name = "txtValidoDesde"
        Me.txtValidoDesde.Size = New System.Drawing.Size(100, 22)
        Me.txtValidoDesde.TabIndex = 9
        '
        'LabelX10
        '
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(16, 104)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(75, 23)
        Me.LabelX10.TabIndex = 8
        Me.LabelX10.Text = "Desde:"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtVersion
        '
        Me.txtVersion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtVersion.Border.Class = "TextBoxBorder"
        Me.txtVersion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVersion.ForeColor = System.Drawing.Color.Black
        Me.txtVersion.Location = New System.Drawing.Point(97, 216)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.Size = New System.Drawing.Size(60, 22)
        Me.txtVersion.TabIndex = 23
        '
        'LabelX9
        '
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(40, 216)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(51, 23)
        Me.LabelX9.TabIndex = 22
        Me.LabelX9.Text = "Versión:"
        '
        'txtCertificado
        '
        Me.txtCertificado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCertificado.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCertificado.Border.Class = "TextBoxBorder"
        Me.txtCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCertificado.ForeColor = System.Drawing.Color.Black
        Me.txtCertificado.Location = New System.Drawing.Point(97, 76)
        Me.txtCertificado.Name = "txtCertificado"
        Me.txtCertificado.ReadOnly = True
        Me.txtCertificado.Size = New System.Drawing.Size(380, 22)
        Me.txtCertificado.TabIndex = 7
        '
        'LabelX8
        '
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(16, 75)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(75, 23)
        Me.LabelX8.TabIndex = 6
        Me.LabelX8.Text = "Certificado:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtRFCEmisor
        '
        Me.txtRFCEmisor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRFCEmisor.Border.Class = "TextBoxBorder"
        Me.txtRFCEmisor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCEmisor.ForeColor = System.Drawing.Color.Black
        Me.txtRFCEmisor.Location = New System.Drawing.Point(232, 216)
        Me.txtRFCEmisor.Name = "txtRFCEmisor"
        Me.txtRFCEmisor.ReadOnly = True
        Me.txtRFCEmisor.Size = New System.Drawing.Size(100, 22)
        Me.txtRFCEmisor.TabIndex = 25
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(163, 215)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(63, 23)
        Me.LabelX6.TabIndex = 24
        Me.LabelX6.Text = "RFC Emisor:"
        '
        'txtNumeroDeSerieCertificado
        '
        Me.txtNumeroDeSerieCertificado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroDeSerieCertificado.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNumeroDeSerieCertificado.Border.Class = "TextBoxBorder"
        Me.txtNumeroDeSerieCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumeroDeSerieCertificado.ForeColor = System.Drawing.Color.Black
        Me.txtNumeroDeSerieCertificado.Location = New System.Drawing.Point(365, 49)
        Me.txtNumeroDeSerieCertificado.Name = "txtNumeroDeSerieCertificado"
        Me.txtNumeroDeSerieCertificado.ReadOnly = True
        Me.txtNumeroDeSerieCertificado.Size = New System.Drawing.Size(112, 22)
        Me.txtNumeroDeSerieCertificado.TabIndex = 5
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(311, 47)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(48, 23)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "No. Cert:"
        '
        'btnGuardarXML
        '
        Me.btnGuardarXML.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGuardarXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardarXML.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnGuardarXML.Location = New System.Drawing.Point(201, 405)
        Me.btnGuardarXML.Name = "btnGuardarXML"
        Me.btnGuardarXML.Size = New System.Drawing.Size(88, 29)
        Me.btnGuardarXML.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnGuardarXML.TabIndex = 34
        Me.btnGuardarXML.Text = "&Guardar"
        '
        'btnSellar
        '
        Me.btnSellar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSellar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSellar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSellar.Location = New System.Drawing.Point(295, 405)
        Me.btnSellar.Name = "btnSellar"
        Me.btnSellar.Size = New System.Drawing.Size(88, 29)
        Me.btnSellar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSellar.TabIndex = 35
        Me.btnSellar.Text = "&Sellar"
        '
        'btnConvertir
        '
        Me.btnConvertir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnConvertir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConvertir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnConvertir.Location = New System.Drawing.Point(107, 405)
        Me.btnConvertir.Name = "btnConvertir"
        Me.btnConvertir.Size = New System.Drawing.Size(88, 29)
        Me.btnConvertir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnConvertir.TabIndex = 33
        Me.btnConvertir.Text = "&Convertir"
        Me.btnConvertir.Visible = False
        '
        'btnXML
        '
        Me.btnXML.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXML.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnXML.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXML.Location = New System.Drawing.Point(446, 186)
        Me.btnXML.Name = "btnXML"
        Me.btnXML.Size = New System.Drawing.Size(31, 23)
        Me.btnXML.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXML.TabIndex = 21
        Me.btnXML.Text = "..."
        '
        'btnLlavePrivada
        '
        Me.btnLlavePrivada.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLlavePrivada.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnLlavePrivada.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLlavePrivada.Location = New System.Drawing.Point(446, 132)
        Me.btnLlavePrivada.Name = "btnLlavePrivada"
        Me.btnLlavePrivada.Size = New System.Drawing.Size(31, 23)
        Me.btnLlavePrivada.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLlavePrivada.TabIndex = 14
        Me.btnLlavePrivada.Text = "..."
        '
        'btnCertificado
        '
        Me.btnCertificado.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCertificado.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnCertificado.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCertificado.Location = New System.Drawing.Point(274, 47)
        Me.btnCertificado.Name = "btnCertificado"
        Me.btnCertificado.Size = New System.Drawing.Size(31, 23)
        Me.btnCertificado.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCertificado.TabIndex = 3
        Me.btnCertificado.Text = "..."
        '
        'txtXMLResultante
        '
        Me.txtXMLResultante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtXMLResultante.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtXMLResultante.Border.Class = "TextBoxBorder"
        Me.txtXMLResultante.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtXMLResultante.ForeColor = System.Drawing.Color.Black
        Me.txtXMLResultante.Location = New System.Drawing.Point(97, 349)
        Me.txtXMLResultante.Multiline = True
        Me.txtXMLResultante.Name = "txtXMLResultante"
        Me.txtXMLResultante.ReadOnly = True
        Me.txtXMLResultante.Size = New System.Drawing.Size(380, 45)
        Me.txtXMLResultante.TabIndex = 31
        '
        'LabelX11
        '
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(3, 349)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(88, 23)
        Me.LabelX11.TabIndex = 30
        Me.LabelX11.Text = "XML Resultado:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCadenaOriginal
        '
        Me.txtCadenaOriginal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCadenaOriginal.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCadenaOriginal.Border.Class = "TextBoxBorder"
        Me.txtCadenaOriginal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCadenaOriginal.ForeColor = System.Drawing.Color.Black
        Me.txtCadenaOriginal.Location = New System.Drawing.Point(97, 298)
        Me.txtCadenaOriginal.Multiline = True
        Me.txtCadenaOriginal.Name = "txtCadenaOriginal"
        Me.txtCadenaOriginal.ReadOnly = True
        Me.txtCadenaOriginal.Size = New System.Drawing.Size(380, 45)
        Me.txtCadenaOriginal.TabIndex = 29
        '
        'LabelX7
        '
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(3, 298)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(88, 23)
        Me.LabelX7.TabIndex = 28
        Me.LabelX7.Text = "Cadena original:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtVistaPreviaXML
        '
        Me.txtVistaPreviaXML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVistaPreviaXML.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtVistaPreviaXML.Border.Class = "TextBoxBorder"
        Me.txtVistaPreviaXML.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVistaPreviaXML.ForeColor = System.Drawing.Color.Black
        Me.txtVistaPreviaXML.Location = New System.Drawing.Point(97, 247)
        Me.txtVistaPreviaXML.Multiline = True
        Me.txtVistaPreviaXML.Name = "txtVistaPreviaXML"
        Me.txtVistaPreviaXML.ReadOnly = True
        Me.txtVistaPreviaXML.Size = New System.Drawing.Size(380, 45)
        Me.txtVistaPreviaXML.TabIndex = 27
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(16, 245)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 23)
        Me.LabelX1.TabIndex = 26
        Me.LabelX1.Text = "Vista previa:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtArchivoXML
        '
        Me.txtArchivoXML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchivoXML.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtArchivoXML.Border.Class = "TextBoxBorder"
        Me.txtArchivoXML.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtArchivoXML.ForeColor = System.Drawing.Color.Black
        Me.txtArchivoXML.Location = New System.Drawing.Point(97, 188)
        Me.txtArchivoXML.Name = "txtArchivoXML"
        Me.txtArchivoXML.ReadOnly = True
        Me.txtArchivoXML.Size = New System.Drawing.Size(343, 22)
        Me.txtArchivoXML.TabIndex = 20
        '
        'lblPersona
        '
        '
        '
        '
        Me.lblPersona.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPersona.Location = New System.Drawing.Point(16, 186)
        Me.lblPersona.Name = "lblPersona"
        Me.lblPersona.Size = New System.Drawing.Size(75, 23)
        Me.lblPersona.TabIndex = 19
        Me.lblPersona.Text = "Archivo CFDI:"
        Me.lblPersona.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtConfirmacion
        '
        Me.txtConfirmacion.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtConfirmacion.Border.Class = "TextBoxBorder"
        Me.txtConfirmacion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtConfirmacion.ForeColor = System.Drawing.Color.Black
        Me.txtConfirmacion.Location = New System.Drawing.Point(274, 160)
        Me.txtConfirmacion.Name = "txtConfirmacion"
        Me.txtConfirmacion.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmacion.Size = New System.Drawing.Size(110, 22)
        Me.txtConfirmacion.TabIndex = 18
        '
        'lblFolioCURP
        '
        '
        '
        '
        Me.lblFolioCURP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblFolioCURP.Location = New System.Drawing.Point(213, 160)
        Me.lblFolioCURP.Name = "lblFolioCURP"
        Me.lblFolioCURP.Size = New System.Drawing.Size(55, 23)
        Me.lblFolioCURP.TabIndex = 17
        Me.lblFolioCURP.Text = "Confirmar:"
        '
        'cancelButton
        '
        Me.cancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cancelButton.Location = New System.Drawing.Point(389, 405)
        Me.cancelButton.Name = "cancelButton"
        Me.cancelButton.Size = New System.Drawing.Size(88, 29)
        Me.cancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cancelButton.TabIndex = 36
        Me.cancelButton.Text = "Cancelar"
        '
        'labelX5
        '
        '
        '
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(16, 10)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(141, 32)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Timbrar CFDI"
        '
        'labelX4
        '
        '
        '
        '
        Me.labelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX4.Location = New System.Drawing.Point(16, 159)
        Me.labelX4.Name = "labelX4"
        Me.labelX4.Size = New System.Drawing.Size(75, 20)
        Me.labelX4.TabIndex = 15
        Me.labelX4.Text = "Contraseña:"
        Me.labelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtContrasena
        '
        Me.txtContrasena.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtContrasena.Border.Class = "TextBoxBorder"
        Me.txtContrasena.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasena.ForeColor = System.Drawing.Color.Black
        Me.txtContrasena.Location = New System.Drawing.Point(97, 160)
        Me.txtContrasena.Name = "txtContrasena"
        Me.txtContrasena.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasena.Size = New System.Drawing.Size(110, 22)
        Me.txtContrasena.TabIndex = 16
        '
        'labelX2
        '
        '
        '
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX2.Location = New System.Drawing.Point(16, 131)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(75, 20)
        Me.labelX2.TabIndex = 12
        Me.labelX2.Text = "Llave privada:"
        Me.labelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtLlavePrivada
        '
        Me.txtLlavePrivada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLlavePrivada.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtLlavePrivada.Border.Class = "TextBoxBorder"
        Me.txtLlavePrivada.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLlavePrivada.ForeColor = System.Drawing.Color.Black
        Me.txtLlavePrivada.Location = New System.Drawing.Point(97, 132)
        Me.txtLlavePrivada.Name = "txtLlavePrivada"
        Me.txtLlavePrivada.ReadOnly = True
        Me.txtLlavePrivada.Size = New System.Drawing.Size(343, 22)
        Me.txtLlavePrivada.TabIndex = 13
        '
        'lblNombre
        '
        '
        '
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.Location = New System.Drawing.Point(3, 48)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(88, 20)
        Me.lblNombre.TabIndex = 1
        Me.lblNombre.Text = "Arch. Certificado:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtArchivoCertificado
        '
        Me.txtArchivoCertificado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchivoCertificado.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtArchivoCertificado.Border.Class = "TextBoxBorder"
        Me.txtArchivoCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtArchivoCertificado.ForeColor = System.Drawing.Color.Black
        Me.txtArchivoCertificado.Location = New System.Drawing.Point(97, 48)
        Me.txtArchivoCertificado.Name = "txtArchivoCertificado"
        Me.txtArchivoCertificado.ReadOnly = True
        Me.txtArchivoCertificado.Size = New System.Drawing.Size(171, 22)
        Me.txtArchivoCertificado.TabIndex = 2
        '
        'StampControl2
        '
        Me.Controls.Add(Me.panelEx1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(500, 450)
        Me.Name = "StampControl2"
        Me.Size = New System.Drawing.Size(500, 450)
        Me.panelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private panelEx1 As DevComponents.DotNetBar.PanelEx
    Private cancelButton As DevComponents.DotNetBar.ButtonX
    Private labelX5 As DevComponents.DotNetBar.LabelX
    Private labelX4 As DevComponents.DotNetBar.LabelX
    Private txtContrasena As DevComponents.DotNetBar.Controls.TextBoxX
    Private labelX2 As DevComponents.DotNetBar.LabelX
    Private txtLlavePrivada As DevComponents.DotNetBar.Controls.TextBoxX
    Private lblNombre As DevComponents.DotNetBar.LabelX
    Private txtArchivoCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtConfirmacion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFolioCURP As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPersona As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtArchivoXML As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCadenaOriginal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVistaPreviaXML As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtXMLResultante As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCertificado As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnLlavePrivada As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnXML As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnGuardarXML As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSellar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnConvertir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtNumeroDeSerieCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRFCEmisor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVersion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtValidoHasta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtValidoDesde As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX

End Class
End Namespace
