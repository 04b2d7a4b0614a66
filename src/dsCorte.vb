''' <summary>
''' Data of the cut report (rptCorte.rpt / rptCorteHoteles.rpt) that CorteControl fills: EMPRESA
''' holds the issuing company and the period, TOP_CFD one row per stamped CFDI of the period.
''' </summary>
Public Class dsCorte
    Inherits DataSet

    ''' <summary>
    ''' Both fields keep the tables created in the constructor, so the EMPRESA and TOP_CFD
    ''' properties return them without a lookup by name.
    ''' </summary>
    Private ReadOnly _empresa As DataTable
    Private ReadOnly _topCfd As DataTable

    Public Sub New()
        MyBase.New("dsCorte")
        _empresa = Tables.Add("EMPRESA")
        ' EMPRESA gets ten columns in this order: these five text columns, then LOGO, then four
        ' more text columns.
        For Each columna As String In New String() {"RAZONSOCIAL", "NOMBRECOMERCIAL", "TELEFONO", "PAGINA", "CORREO"}
            _empresa.Columns.Add(columna, GetType(String))
        Next
        ' LOGO is the only non-text column of EMPRESA and holds raw bytes; FECHAINICIO and
        ' FECHAFIN are plain strings, not dates.
        _empresa.Columns.Add("LOGO", GetType(Byte()))
        For Each columna As String In New String() {"RUTALOGO", "FECHAINICIO", "FECHAFIN", "PERIODO"}
            _empresa.Columns.Add(columna, GetType(String))
        Next

        ' SUCURSAL and ESTATUS are Integer and the amounts Double, but FECHA is text, so sorting
        ' or filtering on it compares strings.
        _topCfd = Tables.Add("TOP_CFD")
        _topCfd.Columns.Add("SERIE", GetType(String))
        _topCfd.Columns.Add("FOLIO", GetType(String))
        _topCfd.Columns.Add("SUCURSAL", GetType(Integer))
        _topCfd.Columns.Add("DESCUENTO", GetType(Double))
        _topCfd.Columns.Add("ISH", GetType(Double))
        _topCfd.Columns.Add("FECHA", GetType(String))
        _topCfd.Columns.Add("ESTATUS", GetType(Integer))
        _topCfd.Columns.Add("TIPOCOMPROBANTE", GetType(String))
        _topCfd.Columns.Add("CLASIFICACION", GetType(String))
        _topCfd.Columns.Add("TOTAL", GetType(Double))
        _topCfd.Columns.Add("SUBTOTAL", GetType(Double))
        _topCfd.Columns.Add("CLIENTE", GetType(String))
        _topCfd.Columns.Add("IVA", GetType(Double))
        _topCfd.Columns.Add("METPAGO", GetType(String))
    End Sub

    ''' <summary>
    ''' Each call returns the same table instance, so rows added through it belong to this DataSet.
    ''' </summary>
    Public ReadOnly Property EMPRESA() As DataTable
        Get
            Return _empresa
        End Get
    End Property

    Public ReadOnly Property TOP_CFD() As DataTable
        Get
            Return _topCfd
        End Get
    End Property

End Class
