''' <summary>
''' Reads and saves the rel_empresa_otrospagos table as a DataTable, opening and disposing a
''' clsConectorBD per call. The connector's last error text is exposed through mensajeDeError. Rows
''' come back ordered by reo_ID, and actualiza_Otrospagos hands a table back to the connector's
''' acutalizar_tabla under the same table name. Dispose clears the error text once.
''' </summary>
Public Class clsOtropago : Implements IDisposable

    Private _strMensajeDeError As String

    Sub New()
        disposedValue = False
    End Sub

    ReadOnly Property mensajeDeError() As String
        Get
            mensajeDeError = _strMensajeDeError
        End Get
    End Property

    Function obtener_Otrospagos() As DataTable
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' ORDER BY reo_ID returns the rows in key order; the connector's error text is copied
        ' before disposal.
        obtener_Otrospagos = datos.consultar_tabla("SELECT * FROM rel_empresa_otrospagos ORDER BY reo_ID")
        _strMensajeDeError = datos.mensaje_de_error
        datos.Dispose()
        GC.Collect()
    End Function

    Sub actualiza_Otrospagos(ByVal tipo_regimenes As DataTable)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        datos.acutalizar_tabla(tipo_regimenes, "rel_empresa_otrospagos")
        ' Read before Dispose so the message outlives the connector, replacing whatever the
        ' previous call left.
        _strMensajeDeError = datos.mensaje_de_error
        datos.Dispose()
        GC.Collect()
    End Sub


    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Only the first Dispose clears the message; a second call finds the flag set and
            ' skips this.
            _strMensajeDeError = Nothing
        End If
        Me.disposedValue = True
    End Sub


    ' Visual Basic agregó este código para implementar correctamente el modelo Eliminable (IDisposable).
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en Eliminar(valor As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Private disposedValue As Boolean         ' Para detectar llamadas redundantes.
End Class
