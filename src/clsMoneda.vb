' Reads and saves the cat_monedas catalog and fills a DotNetBar ComboBoxEx with currencies. Each
' method opens its own connector from My.Settings, runs one statement and disposes it. Only
' obtener_moneda and actualizar_moneda copy the connector's error text into _strMensajeDeError.
Imports clsConectorBD

Public Class clsMoneda
    Implements IDisposable

    Private _disposedValue As Boolean = False        ' To detect redundant calls
    Private _strMensajeDeError As String
    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Public Sub colocar_monedas(ByVal combo_metodo_pago As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' Columns are aliased to descripcion and ID so that DisplayMember and ValueMember below
        ' can use those names. Rows with mon_estatus 0 are left out, and the rest are ordered by
        ' mon_ID.
        combo_metodo_pago.DataSource = mConector.consultar_tabla("SELECT mon_descripcion AS descripcion, mon_ID AS ID FROM cat_monedas WHERE mon_estatus <> 0 ORDER BY mon_ID")
        combo_metodo_pago.DisplayMember = "descripcion"
        combo_metodo_pago.ValueMember = "ID"

        mConector.Dispose()
        GC.Collect()
    End Sub

    Public Function obtener_moneda() As DataTable
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tipo_regimenes As DataTable

        ' Unlike colocar_monedas, no mon_estatus filter applies, so rows with status 0 are
        ' included and columns keep their original names.
        tipo_regimenes = mConector.consultar_tabla("SELECT * FROM cat_monedas")
        _strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()

        Return tipo_regimenes
    End Function

    Public Sub actualizar_moneda(ByVal tipo_regimenes As DataTable)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        mConector.acutalizar_tabla(tipo_regimenes, "cat_monedas")
        _strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me._disposedValue Then
            If disposing Then
            End If
        End If
        Me._disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code. Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
