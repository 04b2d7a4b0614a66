Namespace MetroBill
Partial Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents botonVerResultados As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtBaseDatos As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents log As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents lbProducto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16Folios As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbFactura As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15Clientes As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnSalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lbCliente As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbTipoProd As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelXTipoProductos As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbRegimenEmpre As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnImportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelXSeries As DevComponents.DotNetBar.LabelX
    Friend WithEvents ProgressBarX2 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents lbEmpresa As DevComponents.DotNetBar.LabelX
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents LabelXRegimenesEmpresa As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelXUsuarios As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbSmtp As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbUsuario As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelXSMTP As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelXRegimenes As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbSerie As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbTipoUsuario As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelXTipoUsuarios As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbRegimen As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelXEmpresas As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12Productos As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnAbrirBaseDatos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Column1 As DataGridViewImageColumn
    Friend WithEvents no As DataGridViewTextBoxColumn
    Friend WithEvents proceso As DataGridViewTextBoxColumn
    Friend WithEvents estatus As DataGridViewTextBoxColumn
    Friend WithEvents fecha As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn

    Private tiempo_inicio As DateTime
    Private tiempo_final As DateTime
    Private tiempo_total As TimeSpan
    Private _Strcodigocliente As String
    Private _Strtipopersona As String
    Private _Strrazon As String
    Private _Strreferencia As String
    Private _Strcalle As String
    Private _StrnoExt As String
    Private _StrnoInt As String
    Private _Strmunicipio As String
    Private _Strestado As String
    Private _Strcolonia As String
    Private _Strlocalida As String
    Private _Strcp As String
    Private _Strcorreo As String
    Private _Strtelefono As String
    Private _Strfax As String
    Private _Strpais As String
    Private _Strrfc As String
    Private _StrNumCtaPago As String
    Private _strMensajeDeError As String
    Private _dtbBancos As DataTable
    Private _dtbtablaClienteViejo As DataTable
    Private _dtbtipoComprbante As DataTable
    Private _dtbtablaProductosViejo As DataTable
    Private _dtbunidadMedida As DataTable
    Private _dtbcondicionesPago As DataTable
    Private _dtbmetodoPago As DataTable
    Private _dtbmoneda As DataTable
    Private _dtbnoIdentificador As DataTable
    Private _dtbTipoPersona As DataTable
    Private _dtbClienteNuevos As DataTable
    Private _dtbEmpresa As DataTable
    Private _dtbProductos As DataTable
    Private _dtbClasificacion As DataTable
    Private _dtbTipoProducto As DataTable
    Private _dtbCliente As DataTable
    Private _StrProdcodigo As String
    Private _StrProddescripcion As String
    Private _StrProdcodigoBarra As String
    Private _DecProdcosto As Decimal
    Private _DecProdprecio As Decimal
    Private _DecProdganancia As Decimal
    Private _StrProdrutaImagen As String
    Private _IntProdTipo As Integer
    Public _exito As Boolean
    Private _Commands As MetroBillCommands
End Class
End Namespace
