''' <summary>
''' Serves the cat_regimenempleado catalog of employee regimes. Overloads of
''' colocar_regimen_empleado bind it to a DotNetBar combo or a DataGridView,
''' obtener_regimen_empleado returns it, and actualizar_regimen_empleado hands a table back to the
''' connector. Every method builds its own clsConectorBD, disposes it and forces a garbage
''' collection. Only the DataTable methods record the connector's error text in mensajeDeError.
''' </summary>
Public Class clsRegimenEmpleado
    Implements IDisposable
    Private _disposedValue As Boolean = False        ' Para detectar llamadas redundantes
    Private _strMensajeDeError As String

    ReadOnly Property mensajeDeError() As String
        Get
            mensajeDeError = _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Unlike the positions combo, no status filter is applied, so every regime row is listed in
    ''' reg_ID order, and mensajeDeError is not updated.
    ''' </summary>
    Sub colocar_regimen_empleado(ByVal combo_regimen_empleado As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' The aliases descripcion and id are the names DisplayMember and ValueMember refer to just
        ' below.
        combo_regimen_empleado.DataSource = datos.consultar_tabla("SELECT reg_descripcion AS descripcion, reg_ID AS id FROM cat_regimenempleado ORDER BY reg_ID")
        combo_regimen_empleado.DisplayMember = "descripcion"
        combo_regimen_empleado.ValueMember = "id"

        datos.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Shows every column of every row ordered by reg_ID and also leaves mensajeDeError as the
    ''' previous call set it.
    ''' </summary>
    Sub colocar_regimen_empleado(ByVal dataGridView_regimen_empleado As DataGridView)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        dataGridView_regimen_empleado.DataSource = datos.consultar_tabla("SELECT * FROM cat_regimenempleado ORDER BY reg_ID")

        datos.Dispose()
        GC.Collect()
    End Sub

    Function obtener_regimen_empleado() As DataTable
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        obtener_regimen_empleado = datos.consultar_tabla("SELECT * FROM cat_regimenempleado")
        _strMensajeDeError = datos.mensaje_de_error

        datos.Dispose()
        GC.Collect()

    End Function

    ''' <summary>
    ''' Hands the table and the name cat_regimenempleado to acutalizar_tabla, then keeps the
    ''' connector's error text for the caller.
    ''' </summary>
    Sub actualizar_regimen_empleado(ByVal regimen_empleado As DataTable)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        datos.acutalizar_tabla(regimen_empleado, "cat_regimenempleado")
        _strMensajeDeError = datos.mensaje_de_error

        datos.Dispose()
        GC.Collect()

    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Marks the instance disposed; no resources are released and repeat calls change nothing.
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
