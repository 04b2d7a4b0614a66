Option Explicit On
Option Strict On
''' <summary>
''' Lists and saves the rows of cat_unidadmedida. Each method builds a fresh clsConectorBD from
''' My.Settings and disposes it before returning. The two colocar_unidades_medida overloads bind
''' either a ComboBox or a grid combo column. obtener_unidades_medida and actualizar_unidades_medida
''' let a grid edit the whole table and write it back, reporting errors through mensajeDeError.
''' </summary>
Public Class clsUnidadMedida
    Implements IDisposable

    Private _disposedValue As Boolean = False

    Private _strMensajeDeError As String

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' The ComboBox overload lists every unit, including those with um_estatus false, ordered by
    ''' um_ID. Its query errors are not recorded in mensajeDeError.
    ''' </summary>
    Public Sub colocar_unidades_medida(ByVal combo_unidades_medida As System.Windows.Forms.ComboBox)

        Dim strSentencia As String = "SELECT um_descripcion, um_ID FROM cat_unidadmedida ORDER BY um_ID"

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo_unidades_medida.DataSource = bd_aux.consultar_tabla(strSentencia)
        combo_unidades_medida.DisplayMember = "um_descripcion"
        combo_unidades_medida.ValueMember = "um_ID"

        bd_aux.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' The grid-column overload lists only units with um_estatus = true. A cell whose stored um_ID
    ''' belongs to an inactive unit therefore has no matching item in the column's list.
    ''' </summary>
    Public Sub colocar_unidades_medida(ByVal combo_unidades_medida As System.Windows.Forms.DataGridViewComboBoxColumn)

        Dim strSentencia As String = "SELECT um_descripcion, um_ID FROM cat_unidadmedida WHERE um_estatus = true ORDER BY um_ID"

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo_unidades_medida.DataSource = bd_aux.consultar_tabla(strSentencia)
        combo_unidades_medida.DisplayMember = "um_descripcion"
        combo_unidades_medida.ValueMember = "um_ID"

        bd_aux.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Returns all columns and rows. Check mensajeDeError afterwards, because the returned table
    ''' comes straight from the connector whether or not the query failed.
    ''' </summary>
    Public Function obtener_unidades_medida() As DataTable

        Dim dt_aux As DataTable
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        dt_aux = bd_aux.consultar_tabla("SELECT * FROM cat_unidadmedida")
        _strMensajeDeError = bd_aux.mensaje_de_error
        bd_aux.Dispose()
        GC.Collect()
        Return dt_aux

    End Function

    ''' <summary>
    ''' Hands the caller's edited DataTable to the connector's acutalizar_tabla, with
    ''' cat_unidadmedida as the target. Unlike the update methods in clsUsuario, it does not number
    ''' new rows first.
    ''' </summary>
    Public Sub actualizar_unidades_medida(ByVal tipo_regimenes As DataTable)
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        bd_aux.acutalizar_tabla(tipo_regimenes, "cat_unidadmedida")
        _strMensajeDeError = bd_aux.mensaje_de_error
        bd_aux.Dispose()
        GC.Collect()
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me._disposedValue Then
            If disposing Then
                '" agregar el código para liberar recursos no administrados compartidos
            End If
            'agregar código para liberar recursos compartidos no administrados
        End If
        Me._disposedValue = True
    End Sub

    ' Código agregado por Visual Basic para implementar correctamente el modelo descartable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
