''' <summary>
''' Reads, saves and binds the cat_incapacidades catalog through a fresh clsConectorBD per call,
''' copying the connector's error text into mensajeDeError after each operation.
''' obtenerIncapacidades returns every row. colocarIncapacidades binds only rows whose inc_estatus
''' is nonzero to a combo, showing inc_descripcion and yielding inc_ID.
''' </summary>
Public Class clsIncapacidades
    Implements IDisposable

    Private _strMensajeDeError As String

    Function obtenerIncapacidades() As DataTable
        Dim dato As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        obtenerIncapacidades = dato.consultar_tabla("SELECT * FROM cat_incapacidades")
        _strMensajeDeError = dato.mensaje_de_error
        dato.Dispose()

    End Function

    Sub actualizaIncapacidades(ByVal incapacidades As DataTable)
        Dim dato As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' Hands the given table and the name cat_incapacidades to the connector's
        ' acutalizar_tabla; the error text is read before the connector is disposed.
        dato.acutalizar_tabla(incapacidades, "cat_incapacidades")
        _strMensajeDeError = dato.mensaje_de_error
        dato.Dispose()
        GC.Collect()
    End Sub

    Sub colocarIncapacidades(ByRef comboIncapacidades As DevComponents.DotNetBar.Controls.ComboBoxEx)

        Dim datoRegimen As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' DisplayMember and ValueMember are set even when the query reported an error, so the
        ' caller learns of a failure only through mensajeDeError.
        comboIncapacidades.DataSource = datoRegimen.consultar_tabla("SELECT * FROM  cat_incapacidades WHERE inc_estatus <> 0 ")
        comboIncapacidades.DisplayMember = "inc_descripcion"
        comboIncapacidades.ValueMember = "inc_ID"

        _strMensajeDeError = datoRegimen.mensaje_de_error

        datoRegimen.Dispose()
        GC.Collect()

    End Sub

    ReadOnly Property mensajeDeError() As String
        Get
            mensajeDeError = _strMensajeDeError
        End Get
    End Property


    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic agregó este código para implementar correctamente el modelo Eliminable (IDisposable).
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en Eliminar(valor As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Starts as False because the class has no constructor, and Dispose(Boolean) sets it to True
    ''' on the first call.
    ''' </summary>
    Private disposedValue As Boolean

End Class
