' Reads and saves the cat_imp_locales catalog and loads the cat_tipoimpuesto list into a grid
' combo column. Each public method opens its own connector from My.Settings.CadenaConexion and
' My.Settings.TipoConexion, runs one statement, copies the connector's error text into
' _strMensajeDeError and disposes the connector, so no connection outlives a call. The class keeps
' no other state between calls, and mensajeDeError reflects only the most recent call.
Imports clsConectorBD

Public Class clsImpLocales
    Implements IDisposable

    Private _disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Overwritten by each method with the connector's error text for that call, so it must be read
    ''' before the next call.
    ''' </summary>
    Private _strMensajeDeError As String
    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Public Sub colocar_imp_locales(ByVal dataGridView_unidades_medida As DataGridView)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' Ordered by loc_ID so the grid lists rows in a stable order. The connector's error text
        ' is copied here so callers can check mensajeDeError after the call.
        dataGridView_unidades_medida.DataSource = mConector.consultar_tabla("SELECT * FROM cat_imp_locales ORDER BY loc_ID")
        _strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()
    End Sub

    Public Function obtener_imp_locales() As DataTable
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tipo_regimenes As DataTable

        ' Unlike colocar_imp_locales, this query has no ORDER BY, so row order is left to the
        ' database.
        tipo_regimenes = mConector.consultar_tabla("SELECT * FROM cat_imp_locales")
        _strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()

        Return tipo_regimenes
    End Function

    Public Sub actualizar_imp_locales(ByVal tipo_regimenes As DataTable)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' The caller's table is sent to cat_imp_locales through the connector; nothing here checks
        ' or filters its rows first.
        mConector.acutalizar_tabla(tipo_regimenes, "cat_imp_locales")
        _strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()
    End Sub

    Public Function obtener_imp_locales_retenidos() As DataTable
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Same columns as obtener_imp_locales, but only rows whose loc_tipoimpuestoID is 2.
        Dim tipo_regimenes As DataTable = mConector.consultar_tabla("SELECT * FROM cat_imp_locales WHERE loc_tipoimpuestoID = 2;")
        _strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()

        Return tipo_regimenes
    End Function

    Public Sub colocar_tipos_de_impuestos(ByVal combo As DataGridViewComboBoxColumn)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        combo.DataSource = mConector.consultar_tabla("SELECT * FROM cat_tipoimpuesto")
        _strMensajeDeError = mConector.mensaje_de_error
        ' DisplayMember and ValueMember name columns of cat_tipoimpuesto, so each cell shows
        ' tip_descripcion while storing tip_ID; renaming either column breaks the binding.
        combo.DisplayMember = "tip_descripcion"
        combo.ValueMember = "tip_ID"

        mConector.Dispose()
        GC.Collect()
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Only the flag is set, because no connector is kept between calls.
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
