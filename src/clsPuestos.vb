''' <summary>
''' Serves the cat_puestos catalog of positions. Two colocar_puestos overloads bind it to a combo or
''' a grid, obtener_puestos returns it as a DataTable, and actualizar_puestos hands a table to the
''' connector. Each call opens and disposes its own clsConectorBD and forces a garbage collection
''' afterwards. The combo receives only rows with nonzero pto_estatus, renamed to descripcion and
''' id, while the grid receives every row and column ordered by pto_ID.
''' </summary>
Public Class clsPuestos
    Implements IDisposable
    Private _disposedValue As Boolean = False        ' Para detectar llamadas redundantes
    Private _strMensajeDeError As String

    ReadOnly Property mensajeDeError() As String
        Get
            mensajeDeError = _strMensajeDeError
        End Get
    End Property


    ''' <summary>
    ''' Does not set mensajeDeError, so after this call the property still reports the previous
    ''' operation.
    ''' </summary>
    Sub colocar_puestos(ByVal combo_puestos As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' The aliases give DisplayMember and ValueMember the column names descripcion and id.
        combo_puestos.DataSource = datos.consultar_tabla("SELECT pto_descripcion AS descripcion, pto_ID AS id FROM cat_puestos WHERE pto_estatus <> 0 ORDER BY pto_ID")
        combo_puestos.DisplayMember = "descripcion"
        combo_puestos.ValueMember = "id"

        datos.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The grid overload applies no status filter, so rows with pto_estatus 0 appear as well, and
    ''' like the combo overload it leaves mensajeDeError unchanged.
    ''' </summary>
    Sub colocar_puestos(ByVal dataGridView_puestos As DataGridView)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        dataGridView_puestos.DataSource = datos.consultar_tabla("SELECT * FROM cat_puestos ORDER BY pto_ID")

        datos.Dispose()
        GC.Collect()
    End Sub

    Function obtener_puestos() As DataTable
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        obtener_puestos = datos.consultar_tabla("SELECT * FROM cat_puestos")
        _strMensajeDeError = datos.mensaje_de_error

        datos.Dispose()
        GC.Collect()

    End Function

    ''' <summary>
    ''' Passes the given table and the name cat_puestos to acutalizar_tabla; the connector's error
    ''' text is stored before disposal.
    ''' </summary>
    Sub actualizar_puestos(ByVal puestos As DataTable)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        datos.acutalizar_tabla(puestos, "cat_puestos")
        _strMensajeDeError = datos.mensaje_de_error

        datos.Dispose()
        GC.Collect()

    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Only the flag changes, because this class holds nothing to release.
        If Not Me._disposedValue Then
            If disposing Then
            End If
        End If
        Me._disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic agregó este código para implementar correctamente el modelo Eliminable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en el método Dispose(ByVa disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
