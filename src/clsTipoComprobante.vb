Option Explicit On
Option Strict On
Public Class clsTipoComprobante
    Implements IDisposable

    Private _strMensajeDeError As String
    Private disposedValue As Boolean

    Public Function obtener_tipo_comporbante() As DataTable
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim tabla As DataTable

        tabla = bd_aux.consultar_tabla("SELECT * FROM cat_tipocomprobante")
        _strMensajeDeError = bd_aux.mensaje_de_error
        bd_aux.Dispose()

        Return tabla
    End Function

    Public Sub actualiza_tipo_comporbante(ByVal tipo_regimenes As DataTable)
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        bd_aux.acutalizar_tabla(tipo_regimenes, "cat_tipocomprobante")
        _strMensajeDeError = bd_aux.mensaje_de_error

        bd_aux.Dispose()
        GC.Collect()
    End Sub

    Public Sub colocar_tipos_comprobante(ByRef comprobante As DevComponents.DotNetBar.Controls.ComboBoxEx)

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        comprobante.DataSource = bd_aux.consultar_tabla("SELECT * FROM cat_clasificacion where clas_descripcion <> 'Carta porte' AND clas_ID <= 6")

        comprobante.DisplayMember = "clas_descripcion"
        comprobante.ValueMember = "clas_ID"
        _strMensajeDeError = bd_aux.mensaje_de_error
        bd_aux.Dispose()
        GC.Collect()

    End Sub

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property
#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                'agregar el código para liberar recursos no administrados compartidos
            End If

            ' agregar código para liberar recursos compartidos no administrados
        End If
        Me.disposedValue = True
    End Sub

    ' Código agregado por Visual Basic para implementar correctamente el modelo descartable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
'*************************************************************************************************FIN
