Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.Controls

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Friend WithEvents chbEmpresaEmp As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents bbEmpleadoCopiar As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents CODSUCURSAL As DataGridViewTextBoxColumn
    Friend WithEvents rfcEmpresa As DataGridViewTextBoxColumn
    Friend WithEvents NOMBRESUCURSAL As DataGridViewTextBoxColumn
    Friend WithEvents NOMBRECORTO As DataGridViewTextBoxColumn
    Friend WithEvents RFC_EMPRESA As DataGridViewTextBoxColumn
    Friend WithEvents TELEFONO As DataGridViewTextBoxColumn
    Friend WithEvents PAGINA As DataGridViewTextBoxColumn
    Friend WithEvents cli_ID As DataGridViewTextBoxColumn
    Friend WithEvents CliEmpresa As DataGridViewTextBoxColumn
    Friend WithEvents CODIGO As DataGridViewTextBoxColumn
    Friend WithEvents RFC As DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As DataGridViewTextBoxColumn
    Friend WithEvents CTelefono As DataGridViewTextBoxColumn
    Friend WithEvents PAIS As DataGridViewTextBoxColumn
    Friend WithEvents CORREO As DataGridViewTextBoxColumn
    Friend WithEvents REFERENCIA As DataGridViewTextBoxColumn
    Friend WithEvents CP As DataGridViewTextBoxColumn
    Friend WithEvents CALLE As DataGridViewTextBoxColumn
    Friend WithEvents NOEXT As DataGridViewTextBoxColumn
    Friend WithEvents NOINT As DataGridViewTextBoxColumn
    Friend WithEvents ESTADO As DataGridViewTextBoxColumn
    Friend WithEvents MUNICIPIO As DataGridViewTextBoxColumn
    Friend WithEvents COLONIA As DataGridViewTextBoxColumn
    Friend WithEvents LOCALIDAD As DataGridViewTextBoxColumn
    Friend WithEvents BORR As DataGridViewCheckBoxColumn
    Friend WithEvents BORR2 As DataGridViewCheckBoxColumn
    Friend WithEvents CLIENTEID As DataGridViewTextBoxColumn
    Friend WithEvents empresaEmp As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents CURP As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As DataGridViewTextBoxColumn
    Friend WithEvents ColBloqEmp As DataGridViewCheckBoxColumn
    Friend WithEvents ColBloqEmp2 As DataGridViewCheckBoxColumn
    Friend WithEvents CODPROD As DataGridViewTextBoxColumn
    Friend WithEvents DESCRIPCION As DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As DataGridViewTextBoxColumn
    Friend WithEvents PRECIO As DataGridViewTextBoxColumn
    Friend WithEvents TIPOPROD As DataGridViewTextBoxColumn
    Friend WithEvents TASA As DataGridViewTextBoxColumn
    Friend WithEvents IEPS As DataGridViewTextBoxColumn
    Friend WithEvents IVARet As DataGridViewTextBoxColumn
    Friend WithEvents BORRA As DataGridViewCheckBoxColumn
    Friend WithEvents btnEncinas As ButtonX

    Public ReadOnly Property Conn As String
        Get
            Return _strConn
        End Get
    End Property

    Public ReadOnly Property TipoConexion As Integer
        Get
            Return _intTipoConexion
        End Get
    End Property
End Class
End Namespace
