Namespace MetroBill
Partial Class TutorialControl
    Inherits DevComponents.DotNetBar.Controls.SlidePanel

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TutorialControl))
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.closeCommand = New DevComponents.DotNetBar.Command(Me.components)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.txtLicArchivo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnLicCrear = New DevComponents.DotNetBar.ButtonX()
        Me.txtPagare = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtLemaPublicitario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCorreoElectronico = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRegistroPatronal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCURP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSitioWeb = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTelefono = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNombreComercial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRazonSocial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSucursal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtContrasenaConfirmar = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtContrasena = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtLlavePrivada = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRFCCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtHasta = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDesde = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCertificado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pbxLogo = New System.Windows.Forms.PictureBox()
        Me.txtLogoArchivo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCarpetaPagos = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCarpetaPDF = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCarpetaXML = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCertificadoFIEL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnRecuperarLic = New DevComponents.DotNetBar.ButtonX()
        Me.saveCommand = New DevComponents.DotNetBar.Command(Me.components)
        Me.RadialMenuItem3 = New DevComponents.DotNetBar.RadialMenuItem()
        Me.RadialMenuItem4 = New DevComponents.DotNetBar.RadialMenuItem()
        Me.RadialMenuItem6 = New DevComponents.DotNetBar.RadialMenuItem()
        Me.BalloonTip1 = New DevComponents.DotNetBar.BalloonTip()
        Me.ofbCarpeta = New System.Windows.Forms.FolderBrowserDialog()
        Me.hlResaltador = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Wizard1 = New DevComponents.DotNetBar.Wizard()
        Me.pageBienvenida = New DevComponents.DotNetBar.WizardPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pageTerminos = New DevComponents.DotNetBar.WizardPage()
        Me.chbTerminos = New System.Windows.Forms.CheckBox()
        Me.wbrTerminos = New System.Windows.Forms.WebBrowser()
        Me.pageLicencia = New DevComponents.DotNetBar.WizardPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdbRecuperarLic = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rdbLicDespues = New System.Windows.Forms.RadioButton()
        Me.txtLicTelefono = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.CircularProgress1 = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.lblCorreoCorrecto = New DevComponents.DotNetBar.LabelX()
        Me.lblRFCCorrecto = New DevComponents.DotNetBar.LabelX()
        Me.btnLicArchivo = New DevComponents.DotNetBar.ButtonX()
        Me.txtRFCRecuperarLic = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtLicNombre = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLicCorreo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLicRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblCargarLicencia = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rdbLicCargar = New System.Windows.Forms.RadioButton()
        Me.txtLicRazonSocial = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.rdbLicCrear = New System.Windows.Forms.RadioButton()
        Me.pageDatosGenerales = New DevComponents.DotNetBar.WizardPage()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnRFCVerificar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.dgvRegimen = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.idRegimen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.eliminarReg = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.REGIMEN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRegimenAgregar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX46 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.lblRFC = New DevComponents.DotNetBar.LabelX()
        Me.lblSucursal = New DevComponents.DotNetBar.LabelX()
        Me.lblNota = New DevComponents.DotNetBar.LabelX()
        Me.cbxEmpresa = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.pageUbicacionFiscal = New DevComponents.DotNetBar.WizardPage()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.cbxLocalidad = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxColonia = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxMunicipio = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cbxEstado = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtPais = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtReferencia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCP = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoInt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNoExt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCalle = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.pageCertificado = New DevComponents.DotNetBar.WizardPage()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.lblResultadoAsociacion = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbxContrasena = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.btnLlavePrivada = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTipoSello = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.btnCertificado = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.pageAlmacenamiento = New DevComponents.DotNetBar.WizardPage()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnLogoArchivo = New DevComponents.DotNetBar.ButtonX()
        Me.chbLogo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnCarpetaPagos = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.btnCarpetaPDF = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.btnCarpetaXML = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.pageSerie = New DevComponents.DotNetBar.WizardPage()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.dgvSeries = New System.Windows.Forms.DataGridView()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.eliminar = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.ColumnID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnFin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnUltimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnVigente = New DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn()
        Me.pageManifiesto = New DevComponents.DotNetBar.WizardPage()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.pxTitulo = New DevComponents.DotNetBar.PanelEx()
        Me.pxFiel = New DevComponents.DotNetBar.PanelEx()
        Me.lbxContrasenaFIEL = New DevComponents.DotNetBar.LabelX()
        Me.btnLlavePrivadaFIEL = New DevComponents.DotNetBar.ButtonX()
        Me.btnCertificadoFIEL = New DevComponents.DotNetBar.ButtonX()
        Me.txtContrasenaFIEL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtLlavePrivadaFIEL = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.btnFirmar = New DevComponents.DotNetBar.ButtonX()
        Me.wbManifiesto = New System.Windows.Forms.WebBrowser()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Wizard1.SuspendLayout()
        Me.pageBienvenida.SuspendLayout()
        Me.pageTerminos.SuspendLayout()
        Me.pageLicencia.SuspendLayout()
        Me.pageDatosGenerales.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.dgvRegimen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageUbicacionFiscal.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.pageCertificado.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pageAlmacenamiento.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pageSerie.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageManifiesto.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.pxFiel.SuspendLayout()
        Me.SuspendLayout()
        'closeCommand
        Me.closeCommand.Name = "closeCommand"
        'SuperTooltip1
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        'txtLicArchivo
        Me.txtLicArchivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicArchivo.BackColor = System.Drawing.Color.White
        Me.txtLicArchivo.Border.Class = "TextBoxBorder"
        Me.txtLicArchivo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicArchivo.Enabled = False
        Me.txtLicArchivo.ForeColor = System.Drawing.Color.Black
        Me.txtLicArchivo.Location = New System.Drawing.Point(49, 192)
        Me.txtLicArchivo.Name = "txtLicArchivo"
        Me.txtLicArchivo.Size = New System.Drawing.Size(516, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtLicArchivo, New DevComponents.DotNetBar.SuperTooltipInfo("Ubicación del archivo de licencia", "Si ya generó su licencia gratuita busque en la carpeta ""Registro Licencias"" de la" & _
                        " carpeta de instalación.", "Es la ruta del archivo de licencia que se cargará.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtLicArchivo.TabIndex = 19
        'btnLicCrear
        Me.btnLicCrear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLicCrear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLicCrear.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLicCrear.Location = New System.Drawing.Point(455, 126)
        Me.btnLicCrear.Name = "btnLicCrear"
        Me.btnLicCrear.Size = New System.Drawing.Size(76, 31)
        Me.btnLicCrear.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnLicCrear, New DevComponents.DotNetBar.SuperTooltipInfo("Enviar datos de registro.", "Debe tener los datos necesarios y correctos.", "Envía los datos registrados en el formulario de registro para licencia gratuita.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.btnLicCrear.TabIndex = 14
        Me.btnLicCrear.Text = "&Enviar datos"
        'txtPagare
        Me.txtPagare.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPagare.BackColor = System.Drawing.Color.White
        Me.txtPagare.Border.Class = "TextBoxBorder"
        Me.txtPagare.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPagare.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPagare.ForeColor = System.Drawing.Color.Black
        Me.txtPagare.Location = New System.Drawing.Point(413, 222)
        Me.txtPagare.MaxLength = 18
        Me.txtPagare.Name = "txtPagare"
        Me.txtPagare.Size = New System.Drawing.Size(10, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtPagare, New DevComponents.DotNetBar.SuperTooltipInfo("Registro patronal de la empresa", "Solo para facturación con nómina.", "El la clave de registro patronal de la empresa.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtPagare.TabIndex = 25
        Me.txtPagare.Visible = False
        'txtLemaPublicitario
        Me.txtLemaPublicitario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLemaPublicitario.BackColor = System.Drawing.Color.White
        Me.txtLemaPublicitario.Border.Class = "TextBoxBorder"
        Me.txtLemaPublicitario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLemaPublicitario.ForeColor = System.Drawing.Color.Black
        Me.txtLemaPublicitario.Location = New System.Drawing.Point(127, 115)
        Me.txtLemaPublicitario.MaxLength = 100
        Me.txtLemaPublicitario.Name = "txtLemaPublicitario"
        Me.txtLemaPublicitario.Size = New System.Drawing.Size(296, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtLemaPublicitario, New DevComponents.DotNetBar.SuperTooltipInfo("Slogan o lema publicitario", "Máximo 100 caracteres.", "Es el lema publicitario con el que se identifica la empresa.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtLemaPublicitario.TabIndex = 12
        Me.txtLemaPublicitario.Tag = "Soluciones para su negocio."
        'txtCorreoElectronico
        Me.txtCorreoElectronico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCorreoElectronico.BackColor = System.Drawing.Color.White
        Me.txtCorreoElectronico.Border.Class = "TextBoxBorder"
        Me.txtCorreoElectronico.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCorreoElectronico.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCorreoElectronico.ForeColor = System.Drawing.Color.Black
        Me.txtCorreoElectronico.Location = New System.Drawing.Point(127, 196)
        Me.txtCorreoElectronico.MaxLength = 60
        Me.txtCorreoElectronico.Name = "txtCorreoElectronico"
        Me.txtCorreoElectronico.Size = New System.Drawing.Size(296, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCorreoElectronico, New DevComponents.DotNetBar.SuperTooltipInfo("Correo electrónico", "Máximo 60 caracteres.", "Correo electrónico de contacto proporcionado a los clientes.", Global.My.Resources.Resources.CorreoContacto, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtCorreoElectronico.TabIndex = 18
        Me.txtCorreoElectronico.Tag = "prueba@empresa.example"
        'txtRegistroPatronal
        Me.txtRegistroPatronal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegistroPatronal.BackColor = System.Drawing.Color.White
        Me.txtRegistroPatronal.Border.Class = "TextBoxBorder"
        Me.txtRegistroPatronal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRegistroPatronal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegistroPatronal.ForeColor = System.Drawing.Color.Black
        Me.txtRegistroPatronal.Location = New System.Drawing.Point(127, 224)
        Me.txtRegistroPatronal.MaxLength = 18
        Me.txtRegistroPatronal.Name = "txtRegistroPatronal"
        Me.txtRegistroPatronal.Size = New System.Drawing.Size(155, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtRegistroPatronal, New DevComponents.DotNetBar.SuperTooltipInfo("Registro patronal de la empresa", "Solo para facturación con nómina.", "El la clave de registro patronal de la empresa.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtRegistroPatronal.TabIndex = 20
        'txtCURP
        Me.txtCURP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCURP.BackColor = System.Drawing.Color.White
        Me.txtCURP.Border.Class = "TextBoxBorder"
        Me.txtCURP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCURP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCURP.ForeColor = System.Drawing.Color.Black
        Me.txtCURP.Location = New System.Drawing.Point(127, 169)
        Me.txtCURP.MaxLength = 18
        Me.txtCURP.Name = "txtCURP"
        Me.txtCURP.Size = New System.Drawing.Size(296, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCURP, New DevComponents.DotNetBar.SuperTooltipInfo("CURP", "Máximo 18 caracteres.", "Clave Única de Registro de Población. Sólo aplica para las personas físicas.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtCURP.TabIndex = 16
        'txtSitioWeb
        Me.txtSitioWeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSitioWeb.BackColor = System.Drawing.Color.White
        Me.txtSitioWeb.Border.Class = "TextBoxBorder"
        Me.txtSitioWeb.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSitioWeb.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtSitioWeb.ForeColor = System.Drawing.Color.Black
        Me.txtSitioWeb.Location = New System.Drawing.Point(127, 142)
        Me.txtSitioWeb.MaxLength = 100
        Me.txtSitioWeb.Name = "txtSitioWeb"
        Me.txtSitioWeb.Size = New System.Drawing.Size(296, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtSitioWeb, New DevComponents.DotNetBar.SuperTooltipInfo("Página de internet", "Máximo 200 caracteres.", "Es la página de internet, sitio oficial o portal de la empresa para tener contact" & _
                        "o con el cliente vía internet.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtSitioWeb.TabIndex = 14
        Me.txtSitioWeb.Tag = "www.empresa.example"
        'txtTelefono
        Me.txtTelefono.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefono.BackColor = System.Drawing.Color.White
        Me.txtTelefono.Border.Class = "TextBoxBorder"
        Me.txtTelefono.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTelefono.ForeColor = System.Drawing.Color.Black
        Me.txtTelefono.Location = New System.Drawing.Point(127, 88)
        Me.txtTelefono.MaxLength = 50
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(296, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtTelefono, New DevComponents.DotNetBar.SuperTooltipInfo("Teléfono", "Máximo 40 caracteres.", "Teléfono celular o local con el que los clientes pueden contactar a la empresa.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtTelefono.TabIndex = 10
        Me.txtTelefono.Tag = "015550100000"
        'txtNombreComercial
        Me.txtNombreComercial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombreComercial.BackColor = System.Drawing.Color.White
        Me.txtNombreComercial.Border.Class = "TextBoxBorder"
        Me.txtNombreComercial.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreComercial.ForeColor = System.Drawing.Color.Black
        Me.txtNombreComercial.Location = New System.Drawing.Point(127, 62)
        Me.txtNombreComercial.MaxLength = 150
        Me.txtNombreComercial.Name = "txtNombreComercial"
        Me.txtNombreComercial.Size = New System.Drawing.Size(296, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNombreComercial, New DevComponents.DotNetBar.SuperTooltipInfo("Nombre comercial", "Máximo 50 caracteres.", "Es el nombre comercial con el que se promociona la empresa, suele ser más pequeño " & _
                        "que la razón social.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtNombreComercial.TabIndex = 8
        'txtRazonSocial
        Me.txtRazonSocial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRazonSocial.BackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Border.Class = "TextBoxBorder"
        Me.txtRazonSocial.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRazonSocial.ForeColor = System.Drawing.Color.Black
        Me.txtRazonSocial.Location = New System.Drawing.Point(127, 35)
        Me.txtRazonSocial.MaxLength = 150
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(296, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtRazonSocial, New DevComponents.DotNetBar.SuperTooltipInfo("Nombre o razón social", "Máximo 150 caracteres.", "Es el nombre de la persona física o la razón social de la persona moral.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtRazonSocial.TabIndex = 6
        'txtRFC
        Me.txtRFC.BackColor = System.Drawing.Color.White
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFC.ForeColor = System.Drawing.Color.Black
        Me.txtRFC.Location = New System.Drawing.Point(244, 8)
        Me.txtRFC.MaxLength = 13
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.ReadOnly = True
        Me.txtRFC.Size = New System.Drawing.Size(142, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtRFC, New DevComponents.DotNetBar.SuperTooltipInfo("RFC de la empresa", "El RFC debe estar registrado y tener folios contratados.", "Ingrese el RFC de la empresa con la que va generar sus comprobantes.", Global.My.Resources.Resources.NewNote, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtRFC.TabIndex = 3
        Me.txtRFC.Visible = False
        'txtSucursal
        Me.txtSucursal.BackColor = System.Drawing.Color.White
        Me.txtSucursal.Border.Class = "TextBoxBorder"
        Me.txtSucursal.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSucursal.Enabled = False
        Me.txtSucursal.ForeColor = System.Drawing.Color.Black
        Me.txtSucursal.Location = New System.Drawing.Point(127, 8)
        Me.txtSucursal.MaxLength = 2
        Me.txtSucursal.Name = "txtSucursal"
        Me.txtSucursal.Size = New System.Drawing.Size(30, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtSucursal, New DevComponents.DotNetBar.SuperTooltipInfo("Número de sucursal", "", "Indica el número de sucursal si la empresa tiene mas de un sólo local. De no ser " & _
                        "así el valor por defecto es 1.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtSucursal.TabIndex = 1
        'txtContrasenaConfirmar
        Me.txtContrasenaConfirmar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContrasenaConfirmar.BackColor = System.Drawing.Color.White
        Me.txtContrasenaConfirmar.Border.Class = "TextBoxBorder"
        Me.txtContrasenaConfirmar.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasenaConfirmar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContrasenaConfirmar.ForeColor = System.Drawing.Color.Black
        Me.txtContrasenaConfirmar.Location = New System.Drawing.Point(173, 71)
        Me.txtContrasenaConfirmar.Name = "txtContrasenaConfirmar"
        Me.txtContrasenaConfirmar.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasenaConfirmar.Size = New System.Drawing.Size(100, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtContrasenaConfirmar, New DevComponents.DotNetBar.SuperTooltipInfo("Confirmación de contraseña de la llave privada", "", "Es la contraseña correspondiente a la llave privada.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtContrasenaConfirmar.TabIndex = 7
        'txtContrasena
        Me.txtContrasena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContrasena.BackColor = System.Drawing.Color.White
        Me.txtContrasena.Border.Class = "TextBoxBorder"
        Me.txtContrasena.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasena.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContrasena.ForeColor = System.Drawing.Color.Black
        Me.txtContrasena.Location = New System.Drawing.Point(173, 43)
        Me.txtContrasena.Name = "txtContrasena"
        Me.txtContrasena.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasena.Size = New System.Drawing.Size(100, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtContrasena, New DevComponents.DotNetBar.SuperTooltipInfo("Contraseña de la llave privada", "", "Es la contraseña correspondiente a la llave privada.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtContrasena.TabIndex = 4
        'txtLlavePrivada
        Me.txtLlavePrivada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLlavePrivada.BackColor = System.Drawing.Color.White
        Me.txtLlavePrivada.Border.Class = "TextBoxBorder"
        Me.txtLlavePrivada.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLlavePrivada.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLlavePrivada.ForeColor = System.Drawing.Color.Black
        Me.txtLlavePrivada.Location = New System.Drawing.Point(173, 15)
        Me.txtLlavePrivada.Name = "txtLlavePrivada"
        Me.txtLlavePrivada.ReadOnly = True
        Me.txtLlavePrivada.Size = New System.Drawing.Size(370, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtLlavePrivada, New DevComponents.DotNetBar.SuperTooltipInfo("Archivo de la llave privada", "", "Es el archivo de la llave privada del certificado. Es un campo necesario para po" & _
                        "der timbrar un comprobante." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), Global.My.Resources.Resources.LlavePrivada, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtLlavePrivada.TabIndex = 1
        'txtRFCCertificado
        Me.txtRFCCertificado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRFCCertificado.BackColor = System.Drawing.Color.White
        Me.txtRFCCertificado.Border.Class = "TextBoxBorder"
        Me.txtRFCCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCCertificado.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFCCertificado.ForeColor = System.Drawing.Color.Black
        Me.txtRFCCertificado.Location = New System.Drawing.Point(452, 44)
        Me.txtRFCCertificado.Name = "txtRFCCertificado"
        Me.txtRFCCertificado.ReadOnly = True
        Me.txtRFCCertificado.Size = New System.Drawing.Size(128, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtRFCCertificado, New DevComponents.DotNetBar.SuperTooltipInfo("Número de serie del certificado", "", "Es el número de serie del certificado que lo identifca de todos los demás emisore" & _
                        "s.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtRFCCertificado.TabIndex = 6
        'txtHasta
        Me.txtHasta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHasta.BackColor = System.Drawing.Color.White
        Me.txtHasta.Border.Class = "TextBoxBorder"
        Me.txtHasta.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHasta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHasta.ForeColor = System.Drawing.Color.Black
        Me.txtHasta.Location = New System.Drawing.Point(173, 100)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.ReadOnly = True
        Me.txtHasta.Size = New System.Drawing.Size(214, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtHasta, New DevComponents.DotNetBar.SuperTooltipInfo("Válido hasta", "", "Es la fecha de termino de la vigencia.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtHasta.TabIndex = 10
        'txtDesde
        Me.txtDesde.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesde.BackColor = System.Drawing.Color.White
        Me.txtDesde.Border.Class = "TextBoxBorder"
        Me.txtDesde.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDesde.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesde.ForeColor = System.Drawing.Color.Black
        Me.txtDesde.Location = New System.Drawing.Point(173, 72)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.ReadOnly = True
        Me.txtDesde.Size = New System.Drawing.Size(214, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtDesde, New DevComponents.DotNetBar.SuperTooltipInfo("Válido desde", "", "Es la fecha de inicio de la vigencia.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtDesde.TabIndex = 8
        'txtNoCertificado
        Me.txtNoCertificado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoCertificado.BackColor = System.Drawing.Color.White
        Me.txtNoCertificado.Border.Class = "TextBoxBorder"
        Me.txtNoCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoCertificado.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoCertificado.ForeColor = System.Drawing.Color.Black
        Me.txtNoCertificado.Location = New System.Drawing.Point(173, 44)
        Me.txtNoCertificado.Name = "txtNoCertificado"
        Me.txtNoCertificado.ReadOnly = True
        Me.txtNoCertificado.Size = New System.Drawing.Size(214, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtNoCertificado, New DevComponents.DotNetBar.SuperTooltipInfo("Número de serie del certificado", "", "Es el número de serie del certificado que lo identifca de todos los demás emisore" & _
                        "s.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtNoCertificado.TabIndex = 4
        'txtCertificado
        Me.txtCertificado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCertificado.BackColor = System.Drawing.Color.White
        Me.txtCertificado.Border.Class = "TextBoxBorder"
        Me.txtCertificado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCertificado.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificado.ForeColor = System.Drawing.Color.Black
        Me.txtCertificado.Location = New System.Drawing.Point(173, 16)
        Me.txtCertificado.Name = "txtCertificado"
        Me.txtCertificado.ReadOnly = True
        Me.txtCertificado.Size = New System.Drawing.Size(370, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCertificado, New DevComponents.DotNetBar.SuperTooltipInfo("Archivo del certificado", "", "Certificado del emisor tramitado en la página del SAT. El Certificado es el que d" & _
                        "istingue al emisor y es necesario para el timbrado.", Global.My.Resources.Resources.Certificado, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtCertificado.TabIndex = 1
        'pbxLogo
        Me.pbxLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbxLogo.ErrorImage = Global.My.Resources.Resources.logo
        Me.pbxLogo.InitialImage = Global.My.Resources.Resources.logo
        Me.pbxLogo.Location = New System.Drawing.Point(222, 49)
        Me.pbxLogo.Name = "pbxLogo"
        Me.pbxLogo.Size = New System.Drawing.Size(183, 131)
        Me.pbxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SuperTooltip1.SetSuperTooltip(Me.pbxLogo, New DevComponents.DotNetBar.SuperTooltipInfo("Logo de la empresa", "Nota: Para mantener la relación de aspecto correcta use una imagen de proporcio" & _
                        "n ancho/altura de 4:3", "Es el logo que aparecerá en todos sus documentos impresos. El tamaño es adaptado al " & _
                        "tamaño a un maximo de 2400X1800 Pixeles.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.pbxLogo.TabIndex = 54
        Me.pbxLogo.TabStop = False
        'txtLogoArchivo
        Me.txtLogoArchivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogoArchivo.BackColor = System.Drawing.Color.White
        Me.txtLogoArchivo.Border.Class = "TextBoxBorder"
        Me.txtLogoArchivo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLogoArchivo.ForeColor = System.Drawing.Color.Black
        Me.txtLogoArchivo.Location = New System.Drawing.Point(149, 21)
        Me.txtLogoArchivo.Name = "txtLogoArchivo"
        Me.txtLogoArchivo.ReadOnly = True
        Me.txtLogoArchivo.Size = New System.Drawing.Size(429, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtLogoArchivo, New DevComponents.DotNetBar.SuperTooltipInfo("Archivo del logo", "", "La ruta de archivo del logo de la empresa que se mostrará en el formato impreso " & _
                        "del comprobante.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtLogoArchivo.TabIndex = 1
        'txtCarpetaPagos
        Me.txtCarpetaPagos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarpetaPagos.BackColor = System.Drawing.Color.White
        Me.txtCarpetaPagos.Border.Class = "TextBoxBorder"
        Me.txtCarpetaPagos.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCarpetaPagos.ForeColor = System.Drawing.Color.Black
        Me.txtCarpetaPagos.Location = New System.Drawing.Point(149, 74)
        Me.txtCarpetaPagos.Name = "txtCarpetaPagos"
        Me.txtCarpetaPagos.ReadOnly = True
        Me.txtCarpetaPagos.Size = New System.Drawing.Size(429, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCarpetaPagos, New DevComponents.DotNetBar.SuperTooltipInfo("Carpeta Pagos", "", "Carpeta donde se almacenarán automaticamente los archivos PDF que comprueben que " & _
                        "sus commprobantes emitidos han sido cubiertos.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtCarpetaPagos.TabIndex = 7
        'txtCarpetaPDF
        Me.txtCarpetaPDF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarpetaPDF.BackColor = System.Drawing.Color.White
        Me.txtCarpetaPDF.Border.Class = "TextBoxBorder"
        Me.txtCarpetaPDF.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCarpetaPDF.ForeColor = System.Drawing.Color.Black
        Me.txtCarpetaPDF.Location = New System.Drawing.Point(149, 46)
        Me.txtCarpetaPDF.Name = "txtCarpetaPDF"
        Me.txtCarpetaPDF.ReadOnly = True
        Me.txtCarpetaPDF.Size = New System.Drawing.Size(429, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCarpetaPDF, New DevComponents.DotNetBar.SuperTooltipInfo("Carpeta PDF", "", "Carpeta donde se almacenarán automaticamente los archivos PDF (formato de impresió" & _
                        "n) de los comprobantes, una vez que se hayan generado.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtCarpetaPDF.TabIndex = 4
        'txtCarpetaXML
        Me.txtCarpetaXML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCarpetaXML.BackColor = System.Drawing.Color.White
        Me.txtCarpetaXML.Border.Class = "TextBoxBorder"
        Me.txtCarpetaXML.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCarpetaXML.ForeColor = System.Drawing.Color.Black
        Me.txtCarpetaXML.Location = New System.Drawing.Point(149, 17)
        Me.txtCarpetaXML.Name = "txtCarpetaXML"
        Me.txtCarpetaXML.ReadOnly = True
        Me.txtCarpetaXML.Size = New System.Drawing.Size(429, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCarpetaXML, New DevComponents.DotNetBar.SuperTooltipInfo("Carpeta XML", "", "Carpeta donde se almacenarán automaticamente los archivos XML de los comprobantes" & _
                        ", una vez que se hayan generado.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtCarpetaXML.TabIndex = 1
        'txtCertificadoFIEL
        Me.txtCertificadoFIEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCertificadoFIEL.BackColor = System.Drawing.Color.White
        Me.txtCertificadoFIEL.Border.Class = "TextBoxBorder"
        Me.txtCertificadoFIEL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCertificadoFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificadoFIEL.ForeColor = System.Drawing.Color.Black
        Me.txtCertificadoFIEL.Location = New System.Drawing.Point(152, 30)
        Me.txtCertificadoFIEL.Name = "txtCertificadoFIEL"
        Me.txtCertificadoFIEL.ReadOnly = True
        Me.txtCertificadoFIEL.Size = New System.Drawing.Size(304, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.txtCertificadoFIEL, New DevComponents.DotNetBar.SuperTooltipInfo("Archivo del certificado", "", "Certificado del emisor tramitado en la página del SAT. El Certificado es el que d" & _
                        "istingue al emisor y es necesario para el timbrado.", Global.My.Resources.Resources.Certificado, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.txtCertificadoFIEL.TabIndex = 11
        'btnRecuperarLic
        Me.btnRecuperarLic.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRecuperarLic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRecuperarLic.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRecuperarLic.Enabled = False
        Me.btnRecuperarLic.Location = New System.Drawing.Point(537, 248)
        Me.btnRecuperarLic.Name = "btnRecuperarLic"
        Me.btnRecuperarLic.Size = New System.Drawing.Size(76, 31)
        Me.btnRecuperarLic.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnRecuperarLic, New DevComponents.DotNetBar.SuperTooltipInfo("Enviar datos de registro.", "Debe tener los datos necesarios y correctos.", "Envía los datos registrados en el formulario de registro para licencia gratuita.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.btnRecuperarLic.TabIndex = 25
        Me.btnRecuperarLic.Text = "&Recuperar"
        'saveCommand
        Me.saveCommand.Name = "saveCommand"
        'RadialMenuItem3
        Me.RadialMenuItem3.Name = "RadialMenuItem3"
        Me.RadialMenuItem3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RadialMenuItem4})
        Me.RadialMenuItem3.Text = "Item 3"
        'RadialMenuItem4
        Me.RadialMenuItem4.Name = "RadialMenuItem4"
        Me.RadialMenuItem4.Text = "Item 3"
        'RadialMenuItem6
        Me.RadialMenuItem6.Name = "RadialMenuItem6"
        Me.RadialMenuItem6.Text = "Item 4"
        'hlResaltador
        Me.hlResaltador.ContainerControl = Me
        Me.hlResaltador.CustomHighlightColors = New System.Drawing.Color() {System.Drawing.Color.Lime, System.Drawing.Color.Orange, System.Drawing.Color.Red}
        Me.hlResaltador.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        'Wizard1
        Me.Wizard1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Wizard1.BackButtonText = "< Regresar"
        Me.Wizard1.ButtonStyle = DevComponents.DotNetBar.eWizardStyle.Office2007
        Me.Wizard1.CancelButtonText = "Cancelar"
        Me.Wizard1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Wizard1.FinishButtonTabIndex = 3
        Me.Wizard1.FinishButtonText = "Terminar"
        Me.Wizard1.FooterStyle.BackColor = System.Drawing.SystemColors.Control
        Me.Wizard1.FooterStyle.BackColorGradientAngle = 90
        Me.Wizard1.FooterStyle.BorderBottomWidth = 1
        Me.Wizard1.FooterStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.Wizard1.FooterStyle.BorderLeftWidth = 1
        Me.Wizard1.FooterStyle.BorderRightWidth = 1
        Me.Wizard1.FooterStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Etched
        Me.Wizard1.FooterStyle.BorderTopColor = System.Drawing.SystemColors.Control
        Me.Wizard1.FooterStyle.BorderTopWidth = 1
        Me.Wizard1.FooterStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Wizard1.FooterStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Wizard1.FooterStyle.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Wizard1.HeaderCaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wizard1.HeaderDescriptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wizard1.HeaderDescriptionIndent = 16
        Me.Wizard1.HeaderImage = Global.My.Resources.Resources.LogoHeader
        Me.Wizard1.HeaderImageSize = New System.Drawing.Size(200, 48)
        Me.Wizard1.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Wizard1.HeaderStyle.BackColorGradientAngle = 90
        Me.Wizard1.HeaderStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Etched
        Me.Wizard1.HeaderStyle.BorderBottomWidth = 1
        Me.Wizard1.HeaderStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.Wizard1.HeaderStyle.BorderLeftWidth = 1
        Me.Wizard1.HeaderStyle.BorderRightWidth = 1
        Me.Wizard1.HeaderStyle.BorderTopWidth = 1
        Me.Wizard1.HeaderStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Wizard1.HeaderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wizard1.HeaderStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Wizard1.HeaderStyle.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Wizard1.HelpButtonVisible = False
        Me.Wizard1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.Wizard1.Location = New System.Drawing.Point(0, 0)
        Me.Wizard1.Name = "Wizard1"
        Me.Wizard1.NextButtonText = "Siguiente >"
        Me.Wizard1.Size = New System.Drawing.Size(667, 450)
        Me.Wizard1.TabIndex = 0
        Me.Wizard1.WizardPages.AddRange(New DevComponents.DotNetBar.WizardPage() {Me.pageBienvenida, Me.pageTerminos, Me.pageLicencia, Me.pageDatosGenerales, Me.pageUbicacionFiscal, Me.pageCertificado, Me.pageAlmacenamiento, Me.pageSerie, Me.pageManifiesto})
        'pageBienvenida
        Me.pageBienvenida.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageBienvenida.BackColor = System.Drawing.Color.Transparent
        Me.pageBienvenida.Controls.Add(Me.Label1)
        Me.pageBienvenida.Controls.Add(Me.Label2)
        Me.pageBienvenida.Controls.Add(Me.Label3)
        Me.pageBienvenida.InteriorPage = False
        Me.pageBienvenida.Location = New System.Drawing.Point(0, 0)
        Me.pageBienvenida.Name = "pageBienvenida"
        Me.pageBienvenida.Size = New System.Drawing.Size(667, 404)
        Me.pageBienvenida.Style.BackColor = System.Drawing.Color.Transparent
        Me.pageBienvenida.Style.BackgroundImage = Global.My.Resources.Resources.logo
        Me.pageBienvenida.Style.BackgroundImagePosition = DevComponents.DotNetBar.eStyleBackgroundImage.BottomLeft
        Me.pageBienvenida.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageBienvenida.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageBienvenida.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageBienvenida.TabIndex = 7
        'Label1
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.Label1.Location = New System.Drawing.Point(210, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(443, 66)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bienvenido al tutorial de la configuración inicial"
        'Label2
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(210, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(442, 272)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ingresa tus datos en el asistente para configurar la aplicación y empezar a timbr" & _
            "ar ahora mismo."
        'Label3
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(237, 382)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(295, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Para continuar haz clic en el botón Siguiente."
        'pageTerminos
        Me.pageTerminos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageTerminos.AntiAlias = False
        Me.pageTerminos.BackColor = System.Drawing.Color.Transparent
        Me.pageTerminos.Controls.Add(Me.chbTerminos)
        Me.pageTerminos.Controls.Add(Me.wbrTerminos)
        Me.pageTerminos.Location = New System.Drawing.Point(7, 72)
        Me.pageTerminos.Name = "pageTerminos"
        Me.pageTerminos.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.True
        Me.pageTerminos.PageTitle = "Terminos de licenciamiento del programa"
        Me.pageTerminos.Size = New System.Drawing.Size(653, 320)
        Me.pageTerminos.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageTerminos.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageTerminos.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageTerminos.TabIndex = 15
        'chbTerminos
        Me.chbTerminos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbTerminos.AutoSize = True
        Me.chbTerminos.Checked = True
        Me.chbTerminos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbTerminos.Location = New System.Drawing.Point(46, 303)
        Me.chbTerminos.Name = "chbTerminos"
        Me.chbTerminos.Size = New System.Drawing.Size(273, 17)
        Me.chbTerminos.TabIndex = 1
        Me.chbTerminos.Text = "Acepto los términos y condiciones del programa"
        Me.chbTerminos.UseVisualStyleBackColor = True
        'wbrTerminos
        Me.wbrTerminos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbrTerminos.Location = New System.Drawing.Point(-7, -12)
        Me.wbrTerminos.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbrTerminos.Name = "wbrTerminos"
        Me.wbrTerminos.Size = New System.Drawing.Size(660, 293)
        Me.wbrTerminos.TabIndex = 0
        Me.wbrTerminos.Url = New System.Uri("", System.UriKind.Relative)
        'pageLicencia
        Me.pageLicencia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageLicencia.AntiAlias = False
        Me.pageLicencia.BackColor = System.Drawing.Color.Transparent
        Me.pageLicencia.Controls.Add(Me.btnRecuperarLic)
        Me.pageLicencia.Controls.Add(Me.Label5)
        Me.pageLicencia.Controls.Add(Me.rdbRecuperarLic)
        Me.pageLicencia.Controls.Add(Me.Label11)
        Me.pageLicencia.Controls.Add(Me.rdbLicDespues)
        Me.pageLicencia.Controls.Add(Me.txtLicTelefono)
        Me.pageLicencia.Controls.Add(Me.CircularProgress1)
        Me.pageLicencia.Controls.Add(Me.LabelX29)
        Me.pageLicencia.Controls.Add(Me.lblCorreoCorrecto)
        Me.pageLicencia.Controls.Add(Me.lblRFCCorrecto)
        Me.pageLicencia.Controls.Add(Me.btnLicArchivo)
        Me.pageLicencia.Controls.Add(Me.txtRFCRecuperarLic)
        Me.pageLicencia.Controls.Add(Me.txtLicArchivo)
        Me.pageLicencia.Controls.Add(Me.btnLicCrear)
        Me.pageLicencia.Controls.Add(Me.Label10)
        Me.pageLicencia.Controls.Add(Me.Label9)
        Me.pageLicencia.Controls.Add(Me.txtLicNombre)
        Me.pageLicencia.Controls.Add(Me.Label8)
        Me.pageLicencia.Controls.Add(Me.txtLicCorreo)
        Me.pageLicencia.Controls.Add(Me.Label7)
        Me.pageLicencia.Controls.Add(Me.txtLicRFC)
        Me.pageLicencia.Controls.Add(Me.Label6)
        Me.pageLicencia.Controls.Add(Me.lblCargarLicencia)
        Me.pageLicencia.Controls.Add(Me.Label4)
        Me.pageLicencia.Controls.Add(Me.rdbLicCargar)
        Me.pageLicencia.Controls.Add(Me.txtLicRazonSocial)
        Me.pageLicencia.Controls.Add(Me.rdbLicCrear)
        Me.pageLicencia.Location = New System.Drawing.Point(7, 72)
        Me.pageLicencia.Name = "pageLicencia"
        Me.pageLicencia.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.True
        Me.pageLicencia.PageDescription = "Cargue su licencia o registre sus datos para poder crear una licencia gratuita."
        Me.pageLicencia.PageTitle = "Agregar licencia"
        Me.pageLicencia.Size = New System.Drawing.Size(653, 320)
        Me.pageLicencia.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageLicencia.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageLicencia.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageLicencia.TabIndex = 0
        'Label5
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(41, 236)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(418, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Si ya cuenta con una licencia gratuita o de paga y desea recuperarla con su RFC."
        'rdbRecuperarLic
        Me.rdbRecuperarLic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbRecuperarLic.AutoSize = True
        Me.rdbRecuperarLic.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbRecuperarLic.Location = New System.Drawing.Point(24, 220)
        Me.rdbRecuperarLic.Name = "rdbRecuperarLic"
        Me.rdbRecuperarLic.Size = New System.Drawing.Size(165, 17)
        Me.rdbRecuperarLic.TabIndex = 23
        Me.rdbRecuperarLic.Text = "Recuperar licencia por RFC."
        Me.rdbRecuperarLic.UseVisualStyleBackColor = True
        'Label11
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(39, 293)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(332, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "(No recomendado) Sin una licencia el programa estará limitado."
        Me.Label11.Visible = False
        'rdbLicDespues
        Me.rdbLicDespues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbLicDespues.AutoSize = True
        Me.rdbLicDespues.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbLicDespues.Location = New System.Drawing.Point(24, 278)
        Me.rdbLicDespues.Name = "rdbLicDespues"
        Me.rdbLicDespues.Size = New System.Drawing.Size(139, 17)
        Me.rdbLicDespues.TabIndex = 21
        Me.rdbLicDespues.Text = "Continuar sin licencia."
        Me.rdbLicDespues.UseVisualStyleBackColor = True
        Me.rdbLicDespues.Visible = False
        'txtLicTelefono
        Me.txtLicTelefono.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicTelefono.BackgroundStyle.Class = "TextBoxBorder"
        Me.txtLicTelefono.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicTelefono.Location = New System.Drawing.Point(256, 129)
        Me.txtLicTelefono.Mask = "(999)000-0000"
        Me.txtLicTelefono.Name = "txtLicTelefono"
        Me.txtLicTelefono.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtLicTelefono.Size = New System.Drawing.Size(150, 22)
        Me.txtLicTelefono.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtLicTelefono.TabIndex = 13
        Me.txtLicTelefono.Text = ""
        'CircularProgress1
        Me.CircularProgress1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CircularProgress1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CircularProgress1.Location = New System.Drawing.Point(537, 109)
        Me.CircularProgress1.Name = "CircularProgress1"
        Me.CircularProgress1.ProgressText = "Hola"
        Me.CircularProgress1.Size = New System.Drawing.Size(66, 58)
        Me.CircularProgress1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.CircularProgress1.TabIndex = 15
        'LabelX29
        Me.LabelX29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX29.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX29.ForeColor = System.Drawing.Color.Crimson
        Me.LabelX29.Location = New System.Drawing.Point(24, 132)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(109, 16)
        Me.LabelX29.TabIndex = 16
        Me.LabelX29.Text = "* Campos obligatorios"
        'lblCorreoCorrecto
        Me.lblCorreoCorrecto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCorreoCorrecto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCorreoCorrecto.Location = New System.Drawing.Point(412, 81)
        Me.lblCorreoCorrecto.Name = "lblCorreoCorrecto"
        Me.lblCorreoCorrecto.Size = New System.Drawing.Size(180, 23)
        Me.lblCorreoCorrecto.TabIndex = 9
        'lblRFCCorrecto
        Me.lblRFCCorrecto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRFCCorrecto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRFCCorrecto.Location = New System.Drawing.Point(412, 58)
        Me.lblRFCCorrecto.Name = "lblRFCCorrecto"
        Me.lblRFCCorrecto.Size = New System.Drawing.Size(180, 23)
        Me.lblRFCCorrecto.TabIndex = 6
        'btnLicArchivo
        Me.btnLicArchivo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLicArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLicArchivo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLicArchivo.Enabled = False
        Me.btnLicArchivo.Location = New System.Drawing.Point(582, 192)
        Me.btnLicArchivo.Name = "btnLicArchivo"
        Me.btnLicArchivo.Size = New System.Drawing.Size(31, 23)
        Me.btnLicArchivo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLicArchivo.TabIndex = 20
        Me.btnLicArchivo.Text = "..."
        'txtRFCRecuperarLic
        Me.txtRFCRecuperarLic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRFCRecuperarLic.BackColor = System.Drawing.Color.White
        Me.txtRFCRecuperarLic.Border.Class = "TextBoxBorder"
        Me.txtRFCRecuperarLic.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFCRecuperarLic.Enabled = False
        Me.txtRFCRecuperarLic.ForeColor = System.Drawing.Color.Black
        Me.txtRFCRecuperarLic.Location = New System.Drawing.Point(376, 252)
        Me.txtRFCRecuperarLic.Name = "txtRFCRecuperarLic"
        Me.txtRFCRecuperarLic.Size = New System.Drawing.Size(155, 22)
        Me.txtRFCRecuperarLic.TabIndex = 19
        'Label10
        Me.Label10.Location = New System.Drawing.Point(30, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(222, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "*Telefono (10 digitos):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label9
        Me.Label9.Location = New System.Drawing.Point(30, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(222, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "*Nombre de propietario:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtLicNombre
        Me.txtLicNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicNombre.BackColor = System.Drawing.Color.White
        Me.txtLicNombre.Border.Class = "TextBoxBorder"
        Me.txtLicNombre.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicNombre.ForeColor = System.Drawing.Color.Black
        Me.txtLicNombre.Location = New System.Drawing.Point(256, 105)
        Me.txtLicNombre.Name = "txtLicNombre"
        Me.txtLicNombre.Size = New System.Drawing.Size(150, 22)
        Me.txtLicNombre.TabIndex = 11
        'Label8
        Me.Label8.Location = New System.Drawing.Point(30, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(222, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "*Correo electrónico:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtLicCorreo
        Me.txtLicCorreo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicCorreo.BackColor = System.Drawing.Color.White
        Me.txtLicCorreo.Border.Class = "TextBoxBorder"
        Me.txtLicCorreo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicCorreo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtLicCorreo.ForeColor = System.Drawing.Color.Black
        Me.txtLicCorreo.Location = New System.Drawing.Point(256, 81)
        Me.txtLicCorreo.Name = "txtLicCorreo"
        Me.txtLicCorreo.Size = New System.Drawing.Size(150, 22)
        Me.txtLicCorreo.TabIndex = 8
        'Label7
        Me.Label7.Location = New System.Drawing.Point(30, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(222, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "*Registro federal de contribuyentes (RFC):"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtLicRFC
        Me.txtLicRFC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicRFC.BackColor = System.Drawing.Color.White
        Me.txtLicRFC.Border.Class = "TextBoxBorder"
        Me.txtLicRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLicRFC.ForeColor = System.Drawing.Color.Black
        Me.txtLicRFC.Location = New System.Drawing.Point(256, 57)
        Me.txtLicRFC.Name = "txtLicRFC"
        Me.txtLicRFC.Size = New System.Drawing.Size(150, 22)
        Me.txtLicRFC.TabIndex = 5
        'Label6
        Me.Label6.Location = New System.Drawing.Point(30, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(222, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "*Nombre o razón social:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCargarLicencia
        Me.lblCargarLicencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCargarLicencia.AutoSize = True
        Me.lblCargarLicencia.Location = New System.Drawing.Point(41, 174)
        Me.lblCargarLicencia.Name = "lblCargarLicencia"
        Me.lblCargarLicencia.Size = New System.Drawing.Size(523, 13)
        Me.lblCargarLicencia.TabIndex = 18
        Me.lblCargarLicencia.Text = "Si ya cuenta con una licencia gratuita o de paga seleccione el archivo de licencia" & _
    " (*.lic) para cargarlo. "
        'Label4
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(370, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Registre su datos para crear una licencia sin costo y facturar por 1 año."
        'rdbLicCargar
        Me.rdbLicCargar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbLicCargar.AutoSize = True
        Me.rdbLicCargar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbLicCargar.Location = New System.Drawing.Point(24, 158)
        Me.rdbLicCargar.Name = "rdbLicCargar"
        Me.rdbLicCargar.Size = New System.Drawing.Size(160, 17)
        Me.rdbLicCargar.TabIndex = 17
        Me.rdbLicCargar.Text = "Cargar archivo de licencia."
        Me.rdbLicCargar.UseVisualStyleBackColor = True
        'txtLicRazonSocial
        Me.txtLicRazonSocial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicRazonSocial.BackColor = System.Drawing.Color.White
        Me.txtLicRazonSocial.Border.Class = "TextBoxBorder"
        Me.txtLicRazonSocial.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLicRazonSocial.ForeColor = System.Drawing.Color.Black
        Me.txtLicRazonSocial.Location = New System.Drawing.Point(256, 33)
        Me.txtLicRazonSocial.Name = "txtLicRazonSocial"
        Me.txtLicRazonSocial.Size = New System.Drawing.Size(275, 22)
        Me.txtLicRazonSocial.TabIndex = 3
        'rdbLicCrear
        Me.rdbLicCrear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdbLicCrear.AutoSize = True
        Me.rdbLicCrear.Checked = True
        Me.rdbLicCrear.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbLicCrear.Location = New System.Drawing.Point(24, 3)
        Me.rdbLicCrear.Name = "rdbLicCrear"
        Me.rdbLicCrear.Size = New System.Drawing.Size(140, 17)
        Me.rdbLicCrear.TabIndex = 0
        Me.rdbLicCrear.TabStop = True
        Me.rdbLicCrear.Text = "Crear licencia gratuita."
        Me.rdbLicCrear.UseVisualStyleBackColor = True
        'pageDatosGenerales
        Me.pageDatosGenerales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageDatosGenerales.AntiAlias = False
        Me.pageDatosGenerales.BackColor = System.Drawing.Color.Transparent
        Me.pageDatosGenerales.Controls.Add(Me.PanelEx1)
        Me.pageDatosGenerales.Controls.Add(Me.cbxEmpresa)
        Me.pageDatosGenerales.Controls.Add(Me.LabelX1)
        Me.pageDatosGenerales.Location = New System.Drawing.Point(7, 72)
        Me.pageDatosGenerales.Name = "pageDatosGenerales"
        Me.pageDatosGenerales.PageDescription = "Es la información de su empresa que aparecerá en su comprobante impreso."
        Me.pageDatosGenerales.PageTitle = "Datos generales"
        Me.pageDatosGenerales.Size = New System.Drawing.Size(653, 320)
        Me.pageDatosGenerales.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageDatosGenerales.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageDatosGenerales.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageDatosGenerales.TabIndex = 0
        'PanelEx1
        Me.PanelEx1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnRFCVerificar)
        Me.PanelEx1.Controls.Add(Me.txtPagare)
        Me.PanelEx1.Controls.Add(Me.txtLemaPublicitario)
        Me.PanelEx1.Controls.Add(Me.LabelX28)
        Me.PanelEx1.Controls.Add(Me.txtCorreoElectronico)
        Me.PanelEx1.Controls.Add(Me.LabelX19)
        Me.PanelEx1.Controls.Add(Me.dgvRegimen)
        Me.PanelEx1.Controls.Add(Me.btnRegimenAgregar)
        Me.PanelEx1.Controls.Add(Me.LabelX46)
        Me.PanelEx1.Controls.Add(Me.txtRegistroPatronal)
        Me.PanelEx1.Controls.Add(Me.txtCURP)
        Me.PanelEx1.Controls.Add(Me.txtSitioWeb)
        Me.PanelEx1.Controls.Add(Me.txtTelefono)
        Me.PanelEx1.Controls.Add(Me.txtNombreComercial)
        Me.PanelEx1.Controls.Add(Me.txtRazonSocial)
        Me.PanelEx1.Controls.Add(Me.LabelX32)
        Me.PanelEx1.Controls.Add(Me.LabelX23)
        Me.PanelEx1.Controls.Add(Me.LabelX22)
        Me.PanelEx1.Controls.Add(Me.LabelX21)
        Me.PanelEx1.Controls.Add(Me.LabelX20)
        Me.PanelEx1.Controls.Add(Me.LabelX18)
        Me.PanelEx1.Controls.Add(Me.txtRFC)
        Me.PanelEx1.Controls.Add(Me.lblRFC)
        Me.PanelEx1.Controls.Add(Me.txtSucursal)
        Me.PanelEx1.Controls.Add(Me.lblSucursal)
        Me.PanelEx1.Controls.Add(Me.lblNota)
        Me.PanelEx1.Location = New System.Drawing.Point(3, 41)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(647, 276)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 2
        'btnRFCVerificar
        Me.btnRFCVerificar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRFCVerificar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRFCVerificar.Enabled = False
        Me.btnRFCVerificar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnRFCVerificar.Location = New System.Drawing.Point(392, 8)
        Me.btnRFCVerificar.Name = "btnRFCVerificar"
        Me.btnRFCVerificar.Size = New System.Drawing.Size(31, 23)
        Me.btnRFCVerificar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRFCVerificar.TabIndex = 4
        Me.btnRFCVerificar.Visible = False
        'LabelX28
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Location = New System.Drawing.Point(3, 115)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(118, 23)
        Me.LabelX28.TabIndex = 11
        Me.LabelX28.Text = "Lema publicitario:"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX19
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Location = New System.Drawing.Point(3, 196)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(118, 23)
        Me.LabelX19.TabIndex = 17
        Me.LabelX19.Text = "*Correo electrónico:"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        'dgvRegimen
        Me.dgvRegimen.AllowUserToAddRows = False
        Me.dgvRegimen.AllowUserToDeleteRows = False
        Me.dgvRegimen.AllowUserToResizeColumns = False
        Me.dgvRegimen.AllowUserToResizeRows = False
        Me.dgvRegimen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRegimen.BackgroundColor = System.Drawing.Color.White
        Me.dgvRegimen.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegimen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRegimen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRegimen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idRegimen, Me.eliminarReg, Me.REGIMEN})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegimen.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRegimen.EnableHeadersVisualStyles = False
        Me.dgvRegimen.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.dgvRegimen.Location = New System.Drawing.Point(429, 37)
        Me.dgvRegimen.MultiSelect = False
        Me.dgvRegimen.Name = "dgvRegimen"
        Me.dgvRegimen.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegimen.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRegimen.RowHeadersVisible = False
        Me.dgvRegimen.RowHeadersWidth = 21
        Me.dgvRegimen.Size = New System.Drawing.Size(202, 223)
        Me.dgvRegimen.TabIndex = 24
        'idRegimen
        Me.idRegimen.DataPropertyName = "idRegimen"
        Me.idRegimen.HeaderText = "idRegimen"
        Me.idRegimen.Name = "idRegimen"
        Me.idRegimen.ReadOnly = True
        Me.idRegimen.Visible = False
        'eliminarReg
        Me.eliminarReg.HeaderText = ""
        Me.eliminarReg.Image = CType(resources.GetObject("eliminarReg.Image"), System.Drawing.Image)
        Me.eliminarReg.Name = "eliminarReg"
        Me.eliminarReg.ReadOnly = True
        Me.eliminarReg.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.eliminarReg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.eliminarReg.Text = Nothing
        Me.eliminarReg.Width = 20
        'REGIMEN
        Me.REGIMEN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.REGIMEN.DataPropertyName = "Regimen"
        Me.REGIMEN.HeaderText = "Sus regímenes"
        Me.REGIMEN.Name = "REGIMEN"
        Me.REGIMEN.ReadOnly = True
        'btnRegimenAgregar
        Me.btnRegimenAgregar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRegimenAgregar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegimenAgregar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRegimenAgregar.Image = Global.My.Resources.Resources.Agregar1
        Me.btnRegimenAgregar.Location = New System.Drawing.Point(548, 8)
        Me.btnRegimenAgregar.Name = "btnRegimenAgregar"
        Me.btnRegimenAgregar.Size = New System.Drawing.Size(83, 23)
        Me.btnRegimenAgregar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRegimenAgregar.TabIndex = 23
        Me.btnRegimenAgregar.Text = "Agregar"
        'LabelX46
        Me.LabelX46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX46.BackColor = System.Drawing.Color.Transparent
        Me.LabelX46.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX46.Location = New System.Drawing.Point(429, 8)
        Me.LabelX46.Name = "LabelX46"
        Me.LabelX46.Size = New System.Drawing.Size(118, 23)
        Me.LabelX46.TabIndex = 22
        Me.LabelX46.Text = "*Regímenes fiscales:"
        'LabelX32
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX32.Location = New System.Drawing.Point(3, 224)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(118, 23)
        Me.LabelX32.TabIndex = 19
        Me.LabelX32.Text = "Registro patronal:"
        Me.LabelX32.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX23
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Location = New System.Drawing.Point(3, 169)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(118, 23)
        Me.LabelX23.TabIndex = 15
        Me.LabelX23.Text = "CURP:"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX22
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Location = New System.Drawing.Point(3, 142)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(118, 23)
        Me.LabelX22.TabIndex = 13
        Me.LabelX22.Text = "Sitio web:"
        Me.LabelX22.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX21
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Location = New System.Drawing.Point(70, 88)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(51, 23)
        Me.LabelX21.TabIndex = 9
        Me.LabelX21.Text = "Teléfono:"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX20
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Location = New System.Drawing.Point(3, 62)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(118, 23)
        Me.LabelX20.TabIndex = 7
        Me.LabelX20.Text = "*Nombre comercial:"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX18
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Location = New System.Drawing.Point(3, 34)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(118, 23)
        Me.LabelX18.TabIndex = 5
        Me.LabelX18.Text = "*Razón social:"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        'lblRFC
        Me.lblRFC.BackColor = System.Drawing.Color.Transparent
        Me.lblRFC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblRFC.Location = New System.Drawing.Point(166, 8)
        Me.lblRFC.Name = "lblRFC"
        Me.lblRFC.Size = New System.Drawing.Size(72, 23)
        Me.lblRFC.TabIndex = 2
        Me.lblRFC.Text = "*RFC:"
        Me.lblRFC.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblRFC.Visible = False
        'lblSucursal
        Me.lblSucursal.BackColor = System.Drawing.Color.Transparent
        Me.lblSucursal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSucursal.Location = New System.Drawing.Point(3, 8)
        Me.lblSucursal.Name = "lblSucursal"
        Me.lblSucursal.Size = New System.Drawing.Size(118, 23)
        Me.lblSucursal.TabIndex = 0
        Me.lblSucursal.Text = "Sucursal:"
        Me.lblSucursal.TextAlignment = System.Drawing.StringAlignment.Far
        'lblNota
        Me.lblNota.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNota.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNota.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNota.ForeColor = System.Drawing.Color.Crimson
        Me.lblNota.Location = New System.Drawing.Point(5, 250)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(435, 23)
        Me.lblNota.TabIndex = 21
        Me.lblNota.Text = "NOTA: Tu RFC será incorporado al sistema al instalar el archivo de licencia."
        'cbxEmpresa
        Me.cbxEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxEmpresa.DisplayMember = "Text"
        Me.cbxEmpresa.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEmpresa.FormattingEnabled = True
        Me.cbxEmpresa.ItemHeight = 16
        Me.cbxEmpresa.Location = New System.Drawing.Point(130, 13)
        Me.cbxEmpresa.Name = "cbxEmpresa"
        Me.cbxEmpresa.Size = New System.Drawing.Size(296, 22)
        Me.cbxEmpresa.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxEmpresa.TabIndex = 1
        'LabelX1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(3, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(121, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Selecciona la empresa:"
        'pageUbicacionFiscal
        Me.pageUbicacionFiscal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageUbicacionFiscal.AntiAlias = False
        Me.pageUbicacionFiscal.BackColor = System.Drawing.Color.Transparent
        Me.pageUbicacionFiscal.Controls.Add(Me.PanelEx2)
        Me.pageUbicacionFiscal.Location = New System.Drawing.Point(7, 72)
        Me.pageUbicacionFiscal.Name = "pageUbicacionFiscal"
        Me.pageUbicacionFiscal.PageDescription = "Es el domicilio fiscal de su empresa que aparecerá descrita en su comprobante imp" & _
            "reso."
        Me.pageUbicacionFiscal.PageTitle = "Domicilio fiscal"
        Me.pageUbicacionFiscal.Size = New System.Drawing.Size(653, 320)
        Me.pageUbicacionFiscal.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageUbicacionFiscal.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageUbicacionFiscal.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageUbicacionFiscal.TabIndex = 0
        'PanelEx2
        Me.PanelEx2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.cbxLocalidad)
        Me.PanelEx2.Controls.Add(Me.cbxColonia)
        Me.PanelEx2.Controls.Add(Me.cbxMunicipio)
        Me.PanelEx2.Controls.Add(Me.cbxEstado)
        Me.PanelEx2.Controls.Add(Me.txtPais)
        Me.PanelEx2.Controls.Add(Me.txtReferencia)
        Me.PanelEx2.Controls.Add(Me.txtCP)
        Me.PanelEx2.Controls.Add(Me.txtNoInt)
        Me.PanelEx2.Controls.Add(Me.txtNoExt)
        Me.PanelEx2.Controls.Add(Me.txtCalle)
        Me.PanelEx2.Controls.Add(Me.LabelX17)
        Me.PanelEx2.Controls.Add(Me.LabelX16)
        Me.PanelEx2.Controls.Add(Me.LabelX15)
        Me.PanelEx2.Controls.Add(Me.LabelX14)
        Me.PanelEx2.Controls.Add(Me.LabelX13)
        Me.PanelEx2.Controls.Add(Me.LabelX12)
        Me.PanelEx2.Controls.Add(Me.LabelX11)
        Me.PanelEx2.Controls.Add(Me.LabelX10)
        Me.PanelEx2.Controls.Add(Me.LabelX9)
        Me.PanelEx2.Controls.Add(Me.LabelX8)
        Me.PanelEx2.Location = New System.Drawing.Point(3, 3)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(647, 317)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 0
        'cbxLocalidad
        Me.cbxLocalidad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxLocalidad.DisplayMember = "Text"
        Me.cbxLocalidad.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxLocalidad.FormattingEnabled = True
        Me.cbxLocalidad.ItemHeight = 16
        Me.cbxLocalidad.Location = New System.Drawing.Point(231, 280)
        Me.cbxLocalidad.Name = "cbxLocalidad"
        Me.cbxLocalidad.Size = New System.Drawing.Size(267, 22)
        Me.cbxLocalidad.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxLocalidad.TabIndex = 19
        'cbxColonia
        Me.cbxColonia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxColonia.DisplayMember = "Text"
        Me.cbxColonia.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxColonia.FormattingEnabled = True
        Me.cbxColonia.ItemHeight = 16
        Me.cbxColonia.Location = New System.Drawing.Point(231, 251)
        Me.cbxColonia.Name = "cbxColonia"
        Me.cbxColonia.Size = New System.Drawing.Size(267, 22)
        Me.cbxColonia.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxColonia.TabIndex = 17
        'cbxMunicipio
        Me.cbxMunicipio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxMunicipio.DisplayMember = "Text"
        Me.cbxMunicipio.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMunicipio.FormattingEnabled = True
        Me.cbxMunicipio.ItemHeight = 16
        Me.cbxMunicipio.Location = New System.Drawing.Point(231, 222)
        Me.cbxMunicipio.Name = "cbxMunicipio"
        Me.cbxMunicipio.Size = New System.Drawing.Size(267, 22)
        Me.cbxMunicipio.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxMunicipio.TabIndex = 15
        'cbxEstado
        Me.cbxEstado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxEstado.DisplayMember = "Text"
        Me.cbxEstado.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxEstado.FormattingEnabled = True
        Me.cbxEstado.ItemHeight = 16
        Me.cbxEstado.Location = New System.Drawing.Point(231, 192)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.Size = New System.Drawing.Size(267, 22)
        Me.cbxEstado.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cbxEstado.TabIndex = 13
        'txtPais
        Me.txtPais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPais.BackColor = System.Drawing.Color.White
        Me.txtPais.Border.Class = "TextBoxBorder"
        Me.txtPais.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPais.ForeColor = System.Drawing.Color.Black
        Me.txtPais.Location = New System.Drawing.Point(231, 163)
        Me.txtPais.MaxLength = 25
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(100, 22)
        Me.txtPais.TabIndex = 11
        Me.txtPais.Text = "México"
        'txtReferencia
        Me.txtReferencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferencia.BackColor = System.Drawing.Color.White
        Me.txtReferencia.Border.Class = "TextBoxBorder"
        Me.txtReferencia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReferencia.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia.Location = New System.Drawing.Point(231, 134)
        Me.txtReferencia.MaxLength = 50
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(267, 22)
        Me.txtReferencia.TabIndex = 9
        'txtCP
        Me.txtCP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCP.BackColor = System.Drawing.Color.White
        Me.txtCP.Border.Class = "TextBoxBorder"
        Me.txtCP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCP.ForeColor = System.Drawing.Color.Black
        Me.txtCP.Location = New System.Drawing.Point(231, 105)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(60, 22)
        Me.txtCP.TabIndex = 7
        'txtNoInt
        Me.txtNoInt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoInt.BackColor = System.Drawing.Color.White
        Me.txtNoInt.Border.Class = "TextBoxBorder"
        Me.txtNoInt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoInt.ForeColor = System.Drawing.Color.Black
        Me.txtNoInt.Location = New System.Drawing.Point(231, 74)
        Me.txtNoInt.MaxLength = 50
        Me.txtNoInt.Name = "txtNoInt"
        Me.txtNoInt.Size = New System.Drawing.Size(100, 22)
        Me.txtNoInt.TabIndex = 5
        'txtNoExt
        Me.txtNoExt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoExt.BackColor = System.Drawing.Color.White
        Me.txtNoExt.Border.Class = "TextBoxBorder"
        Me.txtNoExt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNoExt.ForeColor = System.Drawing.Color.Black
        Me.txtNoExt.Location = New System.Drawing.Point(231, 47)
        Me.txtNoExt.MaxLength = 50
        Me.txtNoExt.Name = "txtNoExt"
        Me.txtNoExt.Size = New System.Drawing.Size(100, 22)
        Me.txtNoExt.TabIndex = 3
        'txtCalle
        Me.txtCalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalle.BackColor = System.Drawing.Color.White
        Me.txtCalle.Border.Class = "TextBoxBorder"
        Me.txtCalle.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCalle.ForeColor = System.Drawing.Color.Black
        Me.txtCalle.Location = New System.Drawing.Point(231, 18)
        Me.txtCalle.MaxLength = 150
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(267, 22)
        Me.txtCalle.TabIndex = 1
        'LabelX17
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Location = New System.Drawing.Point(51, 279)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(174, 23)
        Me.LabelX17.TabIndex = 18
        Me.LabelX17.Text = "Localidad:"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX16
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Location = New System.Drawing.Point(51, 250)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(174, 23)
        Me.LabelX16.TabIndex = 16
        Me.LabelX16.Text = "Colonia:"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX15
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Location = New System.Drawing.Point(51, 221)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(174, 23)
        Me.LabelX15.TabIndex = 14
        Me.LabelX15.Text = "*Municipio:"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX14
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Location = New System.Drawing.Point(51, 192)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(174, 23)
        Me.LabelX14.TabIndex = 12
        Me.LabelX14.Text = "*Estado:"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX13
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Location = New System.Drawing.Point(51, 163)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(174, 23)
        Me.LabelX13.TabIndex = 10
        Me.LabelX13.Text = "*País:"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX12
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Location = New System.Drawing.Point(51, 134)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(174, 23)
        Me.LabelX12.TabIndex = 8
        Me.LabelX12.Text = "Referencia:"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX11
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Location = New System.Drawing.Point(51, 105)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(174, 23)
        Me.LabelX11.TabIndex = 6
        Me.LabelX11.Text = "*Código Postal:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX10
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(51, 71)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(174, 23)
        Me.LabelX10.TabIndex = 4
        Me.LabelX10.Text = "No. Interior:"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX9
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Location = New System.Drawing.Point(51, 45)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(174, 23)
        Me.LabelX9.TabIndex = 2
        Me.LabelX9.Text = "No. Exterior:"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX8
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(51, 15)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(174, 23)
        Me.LabelX8.TabIndex = 0
        Me.LabelX8.Text = "*Calle:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        'pageCertificado
        Me.pageCertificado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageCertificado.AntiAlias = False
        Me.pageCertificado.BackColor = System.Drawing.Color.Transparent
        Me.pageCertificado.Controls.Add(Me.PanelEx3)
        Me.pageCertificado.Location = New System.Drawing.Point(7, 72)
        Me.pageCertificado.Name = "pageCertificado"
        Me.pageCertificado.PageDescription = "Ingresar el archivo del certificado (*.cer) y su llave privada(*.key)."
        Me.pageCertificado.PageTitle = "Certificado del emisor"
        Me.pageCertificado.Size = New System.Drawing.Size(653, 320)
        Me.pageCertificado.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageCertificado.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageCertificado.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageCertificado.TabIndex = 0
        'PanelEx3
        Me.PanelEx3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.lblResultadoAsociacion)
        Me.PanelEx3.Controls.Add(Me.GroupBox2)
        Me.PanelEx3.Controls.Add(Me.GroupBox1)
        Me.PanelEx3.Location = New System.Drawing.Point(3, 3)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(647, 317)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 0
        'lblResultadoAsociacion
        Me.lblResultadoAsociacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResultadoAsociacion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblResultadoAsociacion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultadoAsociacion.ForeColor = System.Drawing.Color.Green
        Me.lblResultadoAsociacion.Location = New System.Drawing.Point(20, 279)
        Me.lblResultadoAsociacion.Name = "lblResultadoAsociacion"
        Me.lblResultadoAsociacion.Size = New System.Drawing.Size(606, 35)
        Me.lblResultadoAsociacion.TabIndex = 2
        Me.lblResultadoAsociacion.TextAlignment = System.Drawing.StringAlignment.Center
        'GroupBox2
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtContrasenaConfirmar)
        Me.GroupBox2.Controls.Add(Me.lbxContrasena)
        Me.GroupBox2.Controls.Add(Me.txtContrasena)
        Me.GroupBox2.Controls.Add(Me.LabelX7)
        Me.GroupBox2.Controls.Add(Me.LabelX6)
        Me.GroupBox2.Controls.Add(Me.btnLlavePrivada)
        Me.GroupBox2.Controls.Add(Me.txtLlavePrivada)
        Me.GroupBox2.Controls.Add(Me.LabelX24)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(20, 167)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(606, 106)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Llave Privada"
        'lbxContrasena
        Me.lbxContrasena.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbxContrasena.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxContrasena.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxContrasena.ForeColor = System.Drawing.Color.Green
        Me.lbxContrasena.Location = New System.Drawing.Point(279, 50)
        Me.lbxContrasena.Name = "lbxContrasena"
        Me.lbxContrasena.Size = New System.Drawing.Size(307, 35)
        Me.lbxContrasena.TabIndex = 5
        'LabelX7
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.Location = New System.Drawing.Point(6, 70)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(161, 23)
        Me.LabelX7.TabIndex = 6
        Me.LabelX7.Text = "*Confirmar contraseña:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX6
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.Location = New System.Drawing.Point(6, 44)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(161, 23)
        Me.LabelX6.TabIndex = 3
        Me.LabelX6.Text = "*Contraseña:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        'btnLlavePrivada
        Me.btnLlavePrivada.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLlavePrivada.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLlavePrivada.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLlavePrivada.Location = New System.Drawing.Point(549, 15)
        Me.btnLlavePrivada.Name = "btnLlavePrivada"
        Me.btnLlavePrivada.Size = New System.Drawing.Size(31, 23)
        Me.btnLlavePrivada.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLlavePrivada.TabIndex = 2
        Me.btnLlavePrivada.Text = "..."
        'LabelX24
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX24.Location = New System.Drawing.Point(6, 12)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(161, 23)
        Me.LabelX24.TabIndex = 0
        Me.LabelX24.Text = "*Archivo de la llave privada:"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Far
        'GroupBox1
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblTipoSello)
        Me.GroupBox1.Controls.Add(Me.txtRFCCertificado)
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Controls.Add(Me.btnCertificado)
        Me.GroupBox1.Controls.Add(Me.txtHasta)
        Me.GroupBox1.Controls.Add(Me.txtDesde)
        Me.GroupBox1.Controls.Add(Me.txtNoCertificado)
        Me.GroupBox1.Controls.Add(Me.txtCertificado)
        Me.GroupBox1.Controls.Add(Me.LabelX5)
        Me.GroupBox1.Controls.Add(Me.LabelX4)
        Me.GroupBox1.Controls.Add(Me.LabelX3)
        Me.GroupBox1.Controls.Add(Me.LabelX25)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(606, 144)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Certificado de Sello Digital"
        'lblTipoSello
        Me.lblTipoSello.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTipoSello.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTipoSello.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoSello.ForeColor = System.Drawing.Color.Black
        Me.lblTipoSello.Location = New System.Drawing.Point(395, 100)
        Me.lblTipoSello.Name = "lblTipoSello"
        Me.lblTipoSello.Size = New System.Drawing.Size(194, 22)
        Me.lblTipoSello.TabIndex = 11
        Me.lblTipoSello.TextAlignment = System.Drawing.StringAlignment.Center
        'LabelX2
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(395, 44)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(51, 23)
        Me.LabelX2.TabIndex = 5
        Me.LabelX2.Text = "RFC:"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        'btnCertificado
        Me.btnCertificado.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCertificado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCertificado.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCertificado.Location = New System.Drawing.Point(549, 15)
        Me.btnCertificado.Name = "btnCertificado"
        Me.btnCertificado.Size = New System.Drawing.Size(31, 23)
        Me.btnCertificado.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCertificado.TabIndex = 2
        Me.btnCertificado.Text = "..."
        'LabelX5
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.Location = New System.Drawing.Point(6, 101)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(161, 23)
        Me.LabelX5.TabIndex = 9
        Me.LabelX5.Text = "Válido hasta:"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX4
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.Location = New System.Drawing.Point(6, 72)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(161, 23)
        Me.LabelX4.TabIndex = 7
        Me.LabelX4.Text = "Válido desde:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX3
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(6, 44)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(161, 23)
        Me.LabelX3.TabIndex = 3
        Me.LabelX3.Text = "Número de serie:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX25
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX25.Location = New System.Drawing.Point(6, 16)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(161, 23)
        Me.LabelX25.TabIndex = 0
        Me.LabelX25.Text = "*Archivo del certificado:"
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        'pageAlmacenamiento
        Me.pageAlmacenamiento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageAlmacenamiento.AntiAlias = False
        Me.pageAlmacenamiento.BackColor = System.Drawing.Color.Transparent
        Me.pageAlmacenamiento.Controls.Add(Me.PanelEx4)
        Me.pageAlmacenamiento.Location = New System.Drawing.Point(7, 72)
        Me.pageAlmacenamiento.Name = "pageAlmacenamiento"
        Me.pageAlmacenamiento.PageDescription = "Seleccione el almacenamiento de los diferentes archivos del comprobante y la imág" & _
            "en del logotipo de su empresa para el formato impreso."
        Me.pageAlmacenamiento.PageTitle = "Almacenamiento y configuración de comprobantes"
        Me.pageAlmacenamiento.Size = New System.Drawing.Size(653, 320)
        Me.pageAlmacenamiento.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageAlmacenamiento.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageAlmacenamiento.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageAlmacenamiento.TabIndex = 11
        'PanelEx4
        Me.PanelEx4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.GroupBox4)
        Me.PanelEx4.Controls.Add(Me.GroupBox3)
        Me.PanelEx4.Location = New System.Drawing.Point(3, 3)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(647, 317)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 0
        'GroupBox4
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.pbxLogo)
        Me.GroupBox4.Controls.Add(Me.btnLogoArchivo)
        Me.GroupBox4.Controls.Add(Me.txtLogoArchivo)
        Me.GroupBox4.Controls.Add(Me.chbLogo)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 128)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(626, 186)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Logotipo de la empresa"
        'btnLogoArchivo
        Me.btnLogoArchivo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLogoArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogoArchivo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLogoArchivo.Location = New System.Drawing.Point(584, 21)
        Me.btnLogoArchivo.Name = "btnLogoArchivo"
        Me.btnLogoArchivo.Size = New System.Drawing.Size(31, 23)
        Me.btnLogoArchivo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLogoArchivo.TabIndex = 2
        Me.btnLogoArchivo.Text = "..."
        'chbLogo
        Me.chbLogo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chbLogo.Location = New System.Drawing.Point(16, 20)
        Me.chbLogo.Name = "chbLogo"
        Me.chbLogo.Size = New System.Drawing.Size(135, 23)
        Me.chbLogo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chbLogo.TabIndex = 55
        Me.chbLogo.Text = "  Archivo de logo:"
        'GroupBox3
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnCarpetaPagos)
        Me.GroupBox3.Controls.Add(Me.txtCarpetaPagos)
        Me.GroupBox3.Controls.Add(Me.LabelX31)
        Me.GroupBox3.Controls.Add(Me.btnCarpetaPDF)
        Me.GroupBox3.Controls.Add(Me.txtCarpetaPDF)
        Me.GroupBox3.Controls.Add(Me.LabelX26)
        Me.GroupBox3.Controls.Add(Me.btnCarpetaXML)
        Me.GroupBox3.Controls.Add(Me.txtCarpetaXML)
        Me.GroupBox3.Controls.Add(Me.LabelX30)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(626, 110)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Almacenamiento de archivos"
        'btnCarpetaPagos
        Me.btnCarpetaPagos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCarpetaPagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCarpetaPagos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCarpetaPagos.Location = New System.Drawing.Point(584, 74)
        Me.btnCarpetaPagos.Name = "btnCarpetaPagos"
        Me.btnCarpetaPagos.Size = New System.Drawing.Size(31, 23)
        Me.btnCarpetaPagos.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCarpetaPagos.TabIndex = 8
        Me.btnCarpetaPagos.Text = "..."
        'LabelX31
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.Location = New System.Drawing.Point(19, 74)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(124, 23)
        Me.LabelX31.TabIndex = 6
        Me.LabelX31.Text = "Guardar pagos en:"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Far
        'btnCarpetaPDF
        Me.btnCarpetaPDF.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCarpetaPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCarpetaPDF.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCarpetaPDF.Location = New System.Drawing.Point(584, 46)
        Me.btnCarpetaPDF.Name = "btnCarpetaPDF"
        Me.btnCarpetaPDF.Size = New System.Drawing.Size(31, 23)
        Me.btnCarpetaPDF.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCarpetaPDF.TabIndex = 5
        Me.btnCarpetaPDF.Text = "..."
        'LabelX26
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Location = New System.Drawing.Point(19, 46)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(124, 23)
        Me.LabelX26.TabIndex = 3
        Me.LabelX26.Text = "*Guardar PDF en:"
        Me.LabelX26.TextAlignment = System.Drawing.StringAlignment.Far
        'btnCarpetaXML
        Me.btnCarpetaXML.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCarpetaXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCarpetaXML.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCarpetaXML.Location = New System.Drawing.Point(584, 17)
        Me.btnCarpetaXML.Name = "btnCarpetaXML"
        Me.btnCarpetaXML.Size = New System.Drawing.Size(31, 23)
        Me.btnCarpetaXML.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCarpetaXML.TabIndex = 2
        Me.btnCarpetaXML.Text = "..."
        'LabelX30
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.Location = New System.Drawing.Point(6, 17)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(137, 23)
        Me.LabelX30.TabIndex = 0
        Me.LabelX30.Text = "*Guardar XML en:"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Far
        'pageSerie
        Me.pageSerie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageSerie.AntiAlias = False
        Me.pageSerie.Controls.Add(Me.PanelEx7)
        Me.pageSerie.Location = New System.Drawing.Point(7, 72)
        Me.pageSerie.Name = "pageSerie"
        Me.pageSerie.PageDescription = "Configure las series de facturación para el control interno."
        Me.pageSerie.PageTitle = "Series de facturación"
        Me.pageSerie.Size = New System.Drawing.Size(653, 320)
        Me.pageSerie.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageSerie.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageSerie.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageSerie.TabIndex = 14
        'PanelEx7
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx7.Controls.Add(Me.dgvSeries)
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx7.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Size = New System.Drawing.Size(653, 320)
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 1
        'dgvSeries
        Me.dgvSeries.AllowUserToDeleteRows = False
        Me.dgvSeries.AllowUserToResizeColumns = False
        Me.dgvSeries.AllowUserToResizeRows = False
        Me.dgvSeries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSeries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSeries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sucursal, Me.eliminar, Me.ColumnID, Me.ColumnSerie, Me.ColumnInicio, Me.ColumnFin, Me.ColumnUltimo, Me.Tipo, Me.ColumnVigente})
        Me.dgvSeries.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvSeries.Location = New System.Drawing.Point(50, 50)
        Me.dgvSeries.Name = "dgvSeries"
        Me.dgvSeries.RowHeadersVisible = False
        Me.dgvSeries.RowHeadersWidth = 21
        Me.dgvSeries.Size = New System.Drawing.Size(547, 234)
        Me.dgvSeries.TabIndex = 0
        'Sucursal
        Me.Sucursal.DataPropertyName = "sucursal"
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.Visible = False
        Me.Sucursal.Width = 40
        'eliminar
        Me.eliminar.HeaderText = ""
        Me.eliminar.Image = CType(resources.GetObject("eliminar.Image"), System.Drawing.Image)
        Me.eliminar.Name = "eliminar"
        Me.eliminar.Text = Nothing
        Me.eliminar.Width = 20
        'ColumnID
        Me.ColumnID.DataPropertyName = "ser_ID"
        Me.ColumnID.HeaderText = "idSerie"
        Me.ColumnID.Name = "ColumnID"
        Me.ColumnID.Visible = False
        'ColumnSerie
        Me.ColumnSerie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnSerie.DataPropertyName = "serie"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ColumnSerie.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColumnSerie.HeaderText = "Serie"
        Me.ColumnSerie.MaxInputLength = 25
        Me.ColumnSerie.Name = "ColumnSerie"
        'ColumnInicio
        Me.ColumnInicio.DataPropertyName = "inicioFolio"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.NullValue = "1"
        Me.ColumnInicio.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColumnInicio.HeaderText = "Folio Inicial"
        Me.ColumnInicio.MaxInputLength = 20
        Me.ColumnInicio.Name = "ColumnInicio"
        Me.ColumnInicio.Width = 80
        'ColumnFin
        Me.ColumnFin.DataPropertyName = "finFolio"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.NullValue = "10000"
        Me.ColumnFin.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColumnFin.HeaderText = "Folio Final"
        Me.ColumnFin.MaxInputLength = 20
        Me.ColumnFin.Name = "ColumnFin"
        Me.ColumnFin.ReadOnly = True
        Me.ColumnFin.Width = 80
        'ColumnUltimo
        Me.ColumnUltimo.DataPropertyName = "ultimoFolio"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = "0"
        Me.ColumnUltimo.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColumnUltimo.HeaderText = "Folio Actual"
        Me.ColumnUltimo.MaxInputLength = 20
        Me.ColumnUltimo.Name = "ColumnUltimo"
        Me.ColumnUltimo.ReadOnly = True
        Me.ColumnUltimo.Visible = False
        'Tipo
        Me.Tipo.DataPropertyName = "tipo"
        Me.Tipo.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Width = 150
        'ColumnVigente
        Me.ColumnVigente.Checked = True
        Me.ColumnVigente.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.ColumnVigente.CheckValue = Nothing
        Me.ColumnVigente.DataPropertyName = "vigente"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColumnVigente.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColumnVigente.HeaderText = "Vigente"
        Me.ColumnVigente.Name = "ColumnVigente"
        Me.ColumnVigente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColumnVigente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColumnVigente.Width = 50
        'pageManifiesto
        Me.pageManifiesto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pageManifiesto.AntiAlias = False
        Me.pageManifiesto.Controls.Add(Me.PanelEx5)
        Me.pageManifiesto.Location = New System.Drawing.Point(7, 72)
        Me.pageManifiesto.Name = "pageManifiesto"
        Me.pageManifiesto.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.True
        Me.pageManifiesto.PageDescription = "Es el manifiesto del Proveedor Autorizado de Certificación (PAC)."
        Me.pageManifiesto.PageTitle = "Firma de manifiesto PAC"
        Me.pageManifiesto.Size = New System.Drawing.Size(653, 320)
        Me.pageManifiesto.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageManifiesto.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageManifiesto.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.pageManifiesto.TabIndex = 16
        'PanelEx5
        Me.PanelEx5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.pxTitulo)
        Me.PanelEx5.Controls.Add(Me.pxFiel)
        Me.PanelEx5.Controls.Add(Me.btnFirmar)
        Me.PanelEx5.Controls.Add(Me.wbManifiesto)
        Me.PanelEx5.Controls.Add(Me.LabelX33)
        Me.PanelEx5.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(653, 320)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 3
        Me.PanelEx5.Text = "PanelEx5"
        'pxTitulo
        Me.pxTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pxTitulo.CanvasColor = System.Drawing.SystemColors.Control
        Me.pxTitulo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pxTitulo.Location = New System.Drawing.Point(5, 206)
        Me.pxTitulo.Name = "pxTitulo"
        Me.pxTitulo.Size = New System.Drawing.Size(495, 24)
        Me.pxTitulo.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pxTitulo.Style.BackColor1.Color = System.Drawing.SystemColors.ActiveCaption
        Me.pxTitulo.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pxTitulo.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.pxTitulo.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.pxTitulo.Style.GradientAngle = 90
        Me.pxTitulo.StyleMouseDown.Alignment = System.Drawing.StringAlignment.Center
        Me.pxTitulo.StyleMouseDown.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.pxTitulo.StyleMouseDown.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.pxTitulo.StyleMouseDown.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText
        Me.pxTitulo.StyleMouseOver.Alignment = System.Drawing.StringAlignment.Center
        Me.pxTitulo.StyleMouseOver.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBackground
        Me.pxTitulo.StyleMouseOver.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBorder
        Me.pxTitulo.StyleMouseOver.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotText
        Me.pxTitulo.TabIndex = 17
        Me.pxTitulo.Text = "Firma Electrónica Avanzada FIEL"
        'pxFiel
        Me.pxFiel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pxFiel.CanvasColor = System.Drawing.SystemColors.Control
        Me.pxFiel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pxFiel.Controls.Add(Me.lbxContrasenaFIEL)
        Me.pxFiel.Controls.Add(Me.btnLlavePrivadaFIEL)
        Me.pxFiel.Controls.Add(Me.btnCertificadoFIEL)
        Me.pxFiel.Controls.Add(Me.txtContrasenaFIEL)
        Me.pxFiel.Controls.Add(Me.txtLlavePrivadaFIEL)
        Me.pxFiel.Controls.Add(Me.txtCertificadoFIEL)
        Me.pxFiel.Controls.Add(Me.LabelX36)
        Me.pxFiel.Controls.Add(Me.LabelX35)
        Me.pxFiel.Controls.Add(Me.LabelX34)
        Me.pxFiel.Location = New System.Drawing.Point(3, 206)
        Me.pxFiel.Name = "pxFiel"
        Me.pxFiel.Size = New System.Drawing.Size(498, 108)
        Me.pxFiel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pxFiel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pxFiel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pxFiel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pxFiel.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.pxFiel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pxFiel.Style.GradientAngle = 90
        Me.pxFiel.TabIndex = 17
        'lbxContrasenaFIEL
        Me.lbxContrasenaFIEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbxContrasenaFIEL.BackColor = System.Drawing.Color.Transparent
        Me.lbxContrasenaFIEL.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbxContrasenaFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxContrasenaFIEL.ForeColor = System.Drawing.Color.Green
        Me.lbxContrasenaFIEL.Location = New System.Drawing.Point(316, 80)
        Me.lbxContrasenaFIEL.Name = "lbxContrasenaFIEL"
        Me.lbxContrasenaFIEL.Size = New System.Drawing.Size(173, 20)
        Me.lbxContrasenaFIEL.TabIndex = 16
        'btnLlavePrivadaFIEL
        Me.btnLlavePrivadaFIEL.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLlavePrivadaFIEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLlavePrivadaFIEL.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLlavePrivadaFIEL.Location = New System.Drawing.Point(458, 54)
        Me.btnLlavePrivadaFIEL.Name = "btnLlavePrivadaFIEL"
        Me.btnLlavePrivadaFIEL.Size = New System.Drawing.Size(31, 22)
        Me.btnLlavePrivadaFIEL.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLlavePrivadaFIEL.TabIndex = 14
        Me.btnLlavePrivadaFIEL.Text = "..."
        'btnCertificadoFIEL
        Me.btnCertificadoFIEL.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCertificadoFIEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCertificadoFIEL.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCertificadoFIEL.Location = New System.Drawing.Point(458, 30)
        Me.btnCertificadoFIEL.Name = "btnCertificadoFIEL"
        Me.btnCertificadoFIEL.Size = New System.Drawing.Size(31, 22)
        Me.btnCertificadoFIEL.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCertificadoFIEL.TabIndex = 15
        Me.btnCertificadoFIEL.Text = "..."
        'txtContrasenaFIEL
        Me.txtContrasenaFIEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContrasenaFIEL.BackColor = System.Drawing.Color.White
        Me.txtContrasenaFIEL.Border.Class = "TextBoxBorder"
        Me.txtContrasenaFIEL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContrasenaFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContrasenaFIEL.ForeColor = System.Drawing.Color.Black
        Me.txtContrasenaFIEL.Location = New System.Drawing.Point(152, 78)
        Me.txtContrasenaFIEL.Name = "txtContrasenaFIEL"
        Me.txtContrasenaFIEL.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContrasenaFIEL.Size = New System.Drawing.Size(158, 22)
        Me.txtContrasenaFIEL.TabIndex = 13
        'txtLlavePrivadaFIEL
        Me.txtLlavePrivadaFIEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLlavePrivadaFIEL.BackColor = System.Drawing.Color.White
        Me.txtLlavePrivadaFIEL.Border.Class = "TextBoxBorder"
        Me.txtLlavePrivadaFIEL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLlavePrivadaFIEL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLlavePrivadaFIEL.ForeColor = System.Drawing.Color.Black
        Me.txtLlavePrivadaFIEL.Location = New System.Drawing.Point(152, 54)
        Me.txtLlavePrivadaFIEL.Name = "txtLlavePrivadaFIEL"
        Me.txtLlavePrivadaFIEL.ReadOnly = True
        Me.txtLlavePrivadaFIEL.Size = New System.Drawing.Size(304, 22)
        Me.txtLlavePrivadaFIEL.TabIndex = 12
        'LabelX36
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX36.Location = New System.Drawing.Point(6, 78)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(140, 20)
        Me.LabelX36.TabIndex = 8
        Me.LabelX36.Text = "*Contraseña:"
        Me.LabelX36.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX35
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX35.Location = New System.Drawing.Point(6, 54)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(140, 20)
        Me.LabelX35.TabIndex = 9
        Me.LabelX35.Text = "*Archivo llave privada:"
        Me.LabelX35.TextAlignment = System.Drawing.StringAlignment.Far
        'LabelX34
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX34.Location = New System.Drawing.Point(6, 30)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(140, 20)
        Me.LabelX34.TabIndex = 10
        Me.LabelX34.Text = "*Archivo del certificado:"
        Me.LabelX34.TextAlignment = System.Drawing.StringAlignment.Far
        'btnFirmar
        Me.btnFirmar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFirmar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnFirmar.Enabled = False
        Me.btnFirmar.Image = Global.My.Resources.Resources.draw_calligraphic
        Me.btnFirmar.Location = New System.Drawing.Point(507, 275)
        Me.btnFirmar.Name = "btnFirmar"
        Me.btnFirmar.Size = New System.Drawing.Size(132, 36)
        Me.btnFirmar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnFirmar.SubItemsExpandWidth = 20
        Me.btnFirmar.TabIndex = 2
        Me.btnFirmar.Text = "&Aceptar y firmar"
        'wbManifiesto
        Me.wbManifiesto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbManifiesto.Location = New System.Drawing.Point(9, 51)
        Me.wbManifiesto.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbManifiesto.Name = "wbManifiesto"
        Me.wbManifiesto.Size = New System.Drawing.Size(630, 218)
        Me.wbManifiesto.TabIndex = 1
        'LabelX33
        Me.LabelX33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Location = New System.Drawing.Point(9, 8)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(630, 37)
        Me.LabelX33.TabIndex = 0
        Me.LabelX33.Text = resources.GetString("LabelX33.Text")
        Me.LabelX33.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX33.WordWrap = True
        'TutorialControl
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Wizard1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(667, 450)
        Me.Name = "TutorialControl"
        Me.Size = New System.Drawing.Size(667, 450)
        Me.Text = "xx"
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Wizard1.ResumeLayout(False)
        Me.pageBienvenida.ResumeLayout(False)
        Me.pageTerminos.ResumeLayout(False)
        Me.pageTerminos.PerformLayout()
        Me.pageLicencia.ResumeLayout(False)
        Me.pageLicencia.PerformLayout()
        Me.pageDatosGenerales.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.dgvRegimen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageUbicacionFiscal.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.pageCertificado.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pageAlmacenamiento.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.pageSerie.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageManifiesto.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        Me.pxFiel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
