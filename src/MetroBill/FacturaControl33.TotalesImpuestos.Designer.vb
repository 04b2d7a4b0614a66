Namespace MetroBill
Partial Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

    Private WithEvents lblImpuestosLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTotalImpuestosLocales As DevComponents.DotNetBar.LabelX
    Friend WithEvents pgbFolios As System.Windows.Forms.ProgressBar
    Private WithEvents txtRetencionesLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTrasladosLocales As DevComponents.DotNetBar.LabelX
    Private WithEvents txtRetencionesFederales As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTrasladosFederales As DevComponents.DotNetBar.LabelX
    Friend WithEvents chbPropinasPorcentaje As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
End Namespace
