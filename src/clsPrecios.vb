' Searches the PRODUCTOS table by partial code and description, and saves edited price rows back.
' The constructor stores the base SELECT in strSentenciaSQL. obtener_precios appends a WHERE
' clause to it, and actualizar_precios passes it unchanged to the connector, so both methods
' depend on it being set. Each method uses its own connector and copies its error text into
' strMensajeDeError.
Imports clsConectorBD

Public Class clsPrecios
    Implements IDisposable

    Private disposedValue As Boolean = False        ' Para detectar llamadas redundantes
    Private strMensajeDeError As String
    Private strSentenciaSQL As String

    Public ReadOnly Property mensajeDeError As String
        Get
            Return strMensajeDeError
        End Get
    End Property

    Public Sub New()
        strSentenciaSQL = "SELECT P1_COD, P1_DESC, P1_PLISTA, P1_DESCTO, P1_COSTO, P1_UT1, P1_L1 FROM PRODUCTOS"
    End Sub

    Public Function obtener_precios(ByVal codigo_producto As String, ByVal descripcion_producto As String) As DataTable

        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tabla_precios As DataTable
        Dim sentencia_horridamente_larga As String

        ' Both inputs are wrapped in % wildcards, with single quotes doubled. For example,
        ' description "perno" and code "" give P1_DESC LIKE '%perno%' AND P1_COD LIKE '%%', which
        ' matches every non-null code.
        sentencia_horridamente_larga = strSentenciaSQL & " WHERE P1_DESC LIKE '%" & Replace(descripcion_producto, "'", "''") & "%' AND P1_COD LIKE '%" & Replace(codigo_producto, "'", "''") & "%'"
        tabla_precios = mConector.consultar_tabla(sentencia_horridamente_larga)
        strMensajeDeError = mConector.mensaje_de_error
        mConector.Dispose()
        GC.Collect()

        Return tabla_precios
    End Function

    Public Sub actualizar_precios(ByVal tabla_precios As DataTable)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' Here acutalizar_tabla receives the base SELECT text rather than a bare table name as in
        ' the other catalog classes.
        mConector.acutalizar_tabla(tabla_precios, strSentenciaSQL)
        strMensajeDeError = mConector.mensaje_de_error

        mConector.Dispose()
        GC.Collect()
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Once strSentenciaSQL is cleared, later calls build statements without the base
            ' SELECT, so an instance should not be used after Dispose.
            strMensajeDeError = Nothing
            strSentenciaSQL = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic agrega este código para implementar correctamente el modelo Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambiar este código. Coloque el código de limpieza en Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
