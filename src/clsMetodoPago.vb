' Reads and saves the cat_metodopago catalog, and every read is limited to rows with met_sat true.
' Each method creates its own connector from My.Settings, runs one statement and disposes it. The
' read and save methods copy the connector's error text into _strMensajeDeError.
Imports clsConectorBD

Public Class clsMetodoPago
    Implements IDisposable

    Private _disposedValue As Boolean = False        ' To detect redundant calls
    Private _strMensajeDeError As String
    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Public Sub colocar_metodo_pago(ByVal combo_metodo_pago As ComboBox)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' Rows are sorted by met_clave while the combo stores met_ID, so list order and stored
        ' value come from different columns. This method does not set _strMensajeDeError, so
        ' mensajeDeError still holds the previous call's text.
        combo_metodo_pago.DataSource = mConector.consultar_tabla("SELECT met_ID, met_descripcion FROM cat_metodopago WHERE met_sat = true  ORDER BY met_clave")
        combo_metodo_pago.DisplayMember = "met_descripcion"
        combo_metodo_pago.ValueMember = "met_ID"

        mConector.Dispose()
        GC.Collect()
    End Sub

    Public Function obtener_metodo_pago() As DataTable
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tipo_regimenes As DataTable

        ' Returns every column but, like the combo, only rows with met_sat true.
        tipo_regimenes = mConector.consultar_tabla("SELECT * FROM cat_metodopago WHERE met_sat = true")
        _strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()

        Return tipo_regimenes
    End Function

    Public Sub actualizar_metodo_pago(ByVal tipo_regimenes As DataTable)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        mConector.acutalizar_tabla(tipo_regimenes, "cat_metodopago")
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
