' Reads and writes cat_series the same way: obtener_series returns the whole table,
' actualiza_Series sends an edited DataTable back, and colocar_series binds a grid combo column.
' Each call uses its own connector and records the connector's error text in mensajeDeError.
Imports DevComponents.DotNetBar.Controls


Public Class clsSeries
    Implements IDisposable

    Private _strMensajeDeError As String
    Private disposedValue As Boolean 'To detect redundant calls

    Public Function obtener_series() As DataTable
        Dim series As DataTable
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        series = bd.consultar_tabla("SELECT * FROM cat_series")
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        Return series
    End Function

    ''' <summary>
    ''' The column's DataSource is set even when the query fails, but DisplayMember ser_serie and
    ''' ValueMember ser_ID are set only on success, so a failed load leaves the column without those
    ''' members.
    ''' </summary>
    Public Sub colocar_series(combo As DataGridViewComboBoxExColumn)
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        combo.DataSource = bd.consultar_tabla("SELECT * FROM cat_series")
        If bd.mensaje_de_error = "" Then
            combo.DisplayMember = "ser_serie"
            combo.ValueMember = "ser_ID"
        End If
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        bd.Dispose()
        GC.Collect()
    End Sub

    Public Sub actualiza_Series(ByVal series As DataTable)
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        bd.acutalizar_tabla(series, "cat_series")
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        GC.Collect()
    End Sub

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Only the error text is held, and it is not cleared here; disposedValue just marks the object
    ''' as disposed.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' free other state (managed objects).
            End If

            ' free your own state (unmanaged objects).
            ' set large fields to null.
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
