' Fills a vendor combo box and fetches or saves the cat_vendedor table, each method creating its
' own clsConectorBD from the connection string and type in application settings. The connector
' runs one query or update, is disposed, and a garbage collection is forced, so nothing stays open
' between calls. Fetch and update copy the connector's error text into a field read through
' mensajeDeError.
Imports clsConectorBD.clsConectorBD
Imports DevComponents.DotNetBar.Controls

Public Class clsVendedores : Implements IDisposable
    Private _disposedValue As Boolean = False        ' To detect redundant calls
    Dim _strMensajeDeError As String

    Public Sub colocar_vendedores(combo_vendedores As ComboBoxEx)
        Dim objConector As New clsConectorBD.clsConectorBD(Global.My.MySettings.Default.CadenaConexion, Global.My.MySettings.Default.TipoConexion)
        combo_vendedores.DataSource = objConector.consultar_tabla("SELECT * FROM cat_vendedor ORDER BY ven_ID")
        ' The combo lists each row's ven_nombre while its SelectedValue is that row's ven_ID, so
        ' callers get the ID rather than the name.
        combo_vendedores.DisplayMember = "ven_nombre"
        combo_vendedores.ValueMember = "ven_ID"
        objConector.Dispose()
        GC.Collect()
    End Sub

    Public Function obtener_vendedores() As DataTable
        Dim objConector As New clsConectorBD.clsConectorBD(Global.My.MySettings.Default.CadenaConexion, Global.My.MySettings.Default.TipoConexion)
        Dim dtResult As DataTable
        dtResult = objConector.consultar_tabla("SELECT * FROM cat_vendedor")
        _strMensajeDeError = objConector.mensaje_de_error
        objConector.Dispose()
        GC.Collect()

        Return dtResult
    End Function

    Public Sub actualizar_vendedores(tipo_regimenes As DataTable)
        Dim objConector As New clsConectorBD.clsConectorBD(Global.My.MySettings.Default.CadenaConexion, Global.My.MySettings.Default.TipoConexion)
        ' The error text is copied before Dispose so it can still be read through mensajeDeError
        ' once the connector is gone.
        objConector.acutalizar_tabla(tipo_regimenes, "cat_vendedor")
        _strMensajeDeError = objConector.mensaje_de_error
        objConector.Dispose()
        GC.Collect()
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me._disposedValue Then
            If disposing Then
            End If
        End If
        Me._disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

End Class
