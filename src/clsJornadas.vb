''' <summary>
''' Loads and saves the work-shift type and payment-periodicity catalogs, either binding them to
''' DotNetBar combos or returning and accepting DataTables. Each method creates and disposes its own
''' clsConectorBD and stores the connector's error text in mensajeDeError, so the property reflects
''' only the latest call. The combo methods wrap the query in Try/Finally so the connector is
''' disposed even when binding throws, and they set the display and value members only after a
''' successful query. colocar_Periodicidad reads cat_PeriodicidadPago, while obtener_Periodicidad
''' and actualiza_Periodicidad work on cat_periodicidad.
''' </summary>
Public Class clsJornadas
    Implements IDisposable

    Private _strMensajeDeError As String

    Sub New()
        disposedValue = False
    End Sub

    ReadOnly Property mensajeDeError() As String
        Get
            mensajeDeError = _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Binds the whole cat_tipojornada table; the combo shows jor_descripcion and yields jor_ID.
    ''' </summary>
    Sub colocar_Jornadas(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Try
            combo.DataSource = datos.consultar_tabla("SELECT * FROM cat_tipojornada")
            ' DataSource is assigned even on an error, but the display and value members are then
            ' left as they were before this call.
            If datos.mensaje_de_error = "" Then
                combo.DisplayMember = "jor_descripcion"
                combo.ValueMember = "jor_ID"
            End If
            _strMensajeDeError = datos.mensaje_de_error
        Finally
            ' Runs whether or not the query or binding throws. An exception still reaches the
            ' caller after disposal, and _strMensajeDeError then keeps the value from the previous
            ' call.
            If Not datos Is Nothing Then datos.Dispose()
        End Try
        GC.Collect()
    End Sub

    Sub colocar_Periodicidad(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Try
            ' Reads cat_PeriodicidadPago with ppa_ columns, a different table from the
            ' cat_periodicidad used by the DataTable methods below.
            combo.DataSource = datos.consultar_tabla("SELECT * FROM cat_PeriodicidadPago")
            If datos.mensaje_de_error = "" Then
                combo.DisplayMember = "ppa_descripcion"
                combo.ValueMember = "ppa_ID"
            End If
            _strMensajeDeError = datos.mensaje_de_error
        Finally
            If Not datos Is Nothing Then datos.Dispose()
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns all rows unfiltered; actualiza_Jornadas accepts a table for the same cat_tipojornada
    ''' name.
    ''' </summary>
    Function obtener_Jornadas() As DataTable
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        obtener_Jornadas = datos.consultar_tabla("SELECT * FROM cat_tipojornada")
        _strMensajeDeError = datos.mensaje_de_error
        datos.Dispose()
        GC.Collect()
    End Function
    Function obtener_Periodicidad() As DataTable
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        obtener_Periodicidad = datos.consultar_tabla("SELECT * FROM cat_periodicidad")
        _strMensajeDeError = datos.mensaje_de_error
        datos.Dispose()
        GC.Collect()
    End Function

    Sub actualiza_Jornadas(ByVal tipo_jornadas As DataTable)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        datos.acutalizar_tabla(tipo_jornadas, "cat_tipojornada")
        _strMensajeDeError = datos.mensaje_de_error
        datos.Dispose()
        GC.Collect()
    End Sub

    Sub actualiza_Periodicidad(ByVal tipo_periodicidad As DataTable)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        datos.acutalizar_tabla(tipo_periodicidad, "cat_periodicidad")
        _strMensajeDeError = datos.mensaje_de_error
        datos.Dispose()
        GC.Collect()
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Cleared only on the first Dispose, since later calls skip this whole block.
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
