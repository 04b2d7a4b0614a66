Namespace MetroBill
    Partial Class FacturaControl33
        Inherits System.Windows.Forms.UserControl

        Private WithEvents LabelX30 As DevComponents.DotNetBar.LabelX
        Private WithEvents txtTotal As DevComponents.DotNetBar.LabelX
        Private WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
        Private WithEvents txtDescuento As DevComponents.DotNetBar.LabelX
        Private WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
        Private WithEvents txtTotalImpuestos As DevComponents.DotNetBar.LabelX
        Private WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
        Private WithEvents txtSubtotalNeto As DevComponents.DotNetBar.LabelX
        Private WithEvents txtIEPS As DevComponents.DotNetBar.LabelX
        Private WithEvents txtIVA As DevComponents.DotNetBar.LabelX
        Private WithEvents txtISRRetenido As DevComponents.DotNetBar.LabelX
        Private WithEvents txtIVARetenido As DevComponents.DotNetBar.LabelX
        Friend WithEvents chbImprimir As DevComponents.DotNetBar.Controls.CheckBoxX
        Friend WithEvents btnPago As DevComponents.DotNetBar.ButtonX
        Friend WithEvents btnDescuento As DevComponents.DotNetBar.ButtonX
        Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
        Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
        Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
        Friend WithEvents chbEnviarCorreo As DevComponents.DotNetBar.Controls.CheckBoxX
        Private WithEvents lblPropinas As DevComponents.DotNetBar.LabelX
        Private WithEvents txtPropinas As DevComponents.DotNetBar.LabelX
    End Class
End Namespace
