' Reads and writes the cat_condicionespago table through clsConectorBD. Each public method builds
' its own connector from the application settings, runs one query or update, copies the
' connector's error message into mensajeDeError, then disposes the connector and forces a garbage
' collection. No connection is kept between calls, so the methods can be called in any order.
' Dispose only sets a flag, since the class holds nothing else.
Imports clsConectorBD
Imports clsConectorBD.clsConectorBD

Public Class clsCondicionesPago
    Implements IDisposable

    ''' <summary>
    ''' Holds the message from the most recent call only; every method overwrites it, so read it
    ''' right after the call.
    ''' </summary>
    Private _strMensajeDeError As String
    Public ReadOnly Property mensajeDeError As String
        Get
            Return Me._strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Sets mensajeDeError to the connector's message from this query.
    ''' </summary>
    Public Sub colocar_condiciones_pago(ByVal dataGridView_condiciones_pago As DataGridView)
        Dim periodicidades As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tabla_de_periodicidades As DataTable
        ' Sorted by cond_ID so grid rows follow the key order.
        tabla_de_periodicidades = periodicidades.consultar_tabla("SELECT * FROM cat_condicionespago ORDER BY cond_ID")
        Me._strMensajeDeError = periodicidades.mensaje_de_error
        dataGridView_condiciones_pago.DataSource = tabla_de_periodicidades
        periodicidades.Dispose()
        periodicidades = Nothing
        GC.Collect()
    End Sub

    Public Function obtener_condiciones_pago() As DataTable
        Dim condiciones_pago As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim respuesta As DataTable
        ' No ORDER BY here, so row order is whatever the database returns.
        respuesta = condiciones_pago.consultar_tabla("SELECT * FROM cat_condicionespago")
        Me._strMensajeDeError = condiciones_pago.mensaje_de_error
        condiciones_pago.Dispose()
        condiciones_pago = Nothing
        GC.Collect()
        Return respuesta
    End Function

    Public Sub actualizar_condiciones_pago(ByVal tipo_regimenes As DataTable)
        Dim condiciones_pago As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' The caller's table is passed along with the target table name.
        condiciones_pago.acutalizar_tabla(tipo_regimenes, "cat_condicionespago")
        Me._strMensajeDeError = condiciones_pago.mensaje_de_error
        condiciones_pago.Dispose()
        condiciones_pago = Nothing
        GC.Collect()
    End Sub

#Region "IDisposable Support"
    Private _disposedValue As Boolean = False ' Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me._disposedValue Then
            If disposing Then
            End If
        End If
        ' Set outside the check, so repeated calls just leave it True.
        Me._disposedValue = True
    End Sub

    ' Este código se agregó para implementar correctamente el patrón descartable de Visual Basic.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en el Dispose(disposing As Boolean) anterior.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
