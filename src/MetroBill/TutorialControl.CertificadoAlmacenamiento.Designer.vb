Namespace MetroBill
Partial Class TutorialControl
    Inherits DevComponents.DotNetBar.Controls.SlidePanel

    Friend WithEvents closeCommand As DevComponents.DotNetBar.Command
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents saveCommand As DevComponents.DotNetBar.Command
    Friend WithEvents RadialMenuItem3 As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents RadialMenuItem4 As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents RadialMenuItem6 As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents BalloonTip1 As DevComponents.DotNetBar.BalloonTip
    Friend WithEvents ofbCarpeta As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pageSerie As DevComponents.DotNetBar.WizardPage
    Friend WithEvents PanelEx7 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents dgvSeries As System.Windows.Forms.DataGridView
    Friend WithEvents pageAlmacenamiento As DevComponents.DotNetBar.WizardPage
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents pbxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnLogoArchivo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtLogoArchivo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCarpetaPagos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCarpetaPagos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCarpetaPDF As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCarpetaPDF As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCarpetaXML As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCarpetaXML As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX30 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pageCertificado As DevComponents.DotNetBar.WizardPage
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblResultadoAsociacion As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtContrasenaConfirmar As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lbxContrasena As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtContrasena As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnLlavePrivada As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtLlavePrivada As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRFCCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCertificado As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtHasta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtDesde As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNoCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCertificado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pageUbicacionFiscal As DevComponents.DotNetBar.WizardPage
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cbxLocalidad As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxColonia As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxMunicipio As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cbxEstado As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtPais As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtReferencia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCP As DevComponents.DotNetBar.Controls.TextBoxX
End Class
End Namespace
