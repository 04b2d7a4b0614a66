''' <summary>
''' Keeps, per sucursal, a set of SQL statement strings in the OF_SENTENCIAS table and uses one of
''' them to fill a series combo box. guardar_datos writes the row as an upsert: it counts rows for
''' the sucursal, then builds either an INSERT or an UPDATE. obtener_datos reads that row into the
''' private fields behind the read-only properties, so those properties hold values only after it
''' has run. colocar_series reads the stored distintasSeries query and runs it over the connection
''' the caller passes in. Each method creates its own connector from My.Settings and disposes it
''' before returning.
''' </summary>
Public Class clsSentencias
    Implements IDisposable 'necesario para considerar la clase como implementable de una interface

#Region "variables privadas"
    ''' <summary>
    ''' These fields are filled only by obtener_datos and are set back to Nothing by Dispose.
    ''' </summary>
    Private strSucursal As String
    Private strFactura As String
    Private strDetalle As String
    Private strCliente As String
    Private strActualiza As String
    Private strDiferentesSeries As String
    ''' <summary>
    ''' guardar_datos and obtener_datos set this; an empty string means the last call succeeded.
    ''' </summary>
    Private strMensajeDeError As String
#End Region

#Region "propiedades"
    Public ReadOnly Property sucursal As String
        Get
            Return Me.strSucursal
        End Get
    End Property

    Public ReadOnly Property sentenciaEncabezado As String
        Get
            Return Me.strFactura
        End Get
    End Property

    Public ReadOnly Property sentenciaDetalle As String
        Get
            Return Me.strDetalle
        End Get
    End Property

    Public ReadOnly Property sentenciaCliente As String
        Get
            Return Me.strCliente
        End Get
    End Property

    Public ReadOnly Property sentenciaActualiza As String
        Get
            Return Me.strActualiza
        End Get
    End Property

    Public ReadOnly Property diferentesSeries As String
        Get
            Return Me.strDiferentesSeries
        End Get
    End Property

    Public ReadOnly Property mensajeDeError As String
        Get
            Return Me.strMensajeDeError
        End Get
    End Property
#End Region

#Region "destructor"
    ''' <summary>
    ''' Only the cached strings are released, and no finalizer exists, so SuppressFinalize has
    ''' nothing to skip.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Me.strSucursal = Nothing
        Me.strFactura = Nothing
        Me.strDetalle = Nothing
        Me.strCliente = Nothing
        Me.strActualiza = Nothing
        Me.strDiferentesSeries = Nothing
        Me.strMensajeDeError = Nothing
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "métodos públicos"
    Public Sub guardar_datos(ByVal sucursal As String, _
                             ByVal sentencia_encabezado As String, _
                             ByVal sentencia_detalle As String, _
                             ByVal sentencia_clientes As String, _
                             ByVal sentencia_actualiza As String, _
                             ByVal distintas_series As String)

        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Doubling each single quote lets the values sit inside SQL string literals. The
        ' statements are stored as text, so a quote in a statement is saved as two and read back
        ' as one. The other parameters use String.Replace, which throws if the parameter is
        ' Nothing.
        sucursal = Replace(sucursal, "'", "''")
        sentencia_encabezado = sentencia_encabezado.Replace("'", "''")
        sentencia_detalle = sentencia_detalle.Replace("'", "''")
        sentencia_clientes = sentencia_clientes.Replace("'", "''")
        sentencia_actualiza = sentencia_actualiza.Replace("'", "''")
        distintas_series = distintas_series.Replace("'", "''")
        ' The count comes back as a string. For example, "1" selects UPDATE and "0" selects
        ' INSERT.
        Dim valor As String = BD.ejecutar_escalar("SELECT COUNT(*) FROM OF_SENTENCIAS WHERE sucursal = '" & sucursal & "'")
        Dim sentencia As String

        ' An empty scalar result is treated like zero, so an INSERT is attempted.
        If valor = "0" Or valor = "" Then
            sentencia = "INSERT INTO OF_SENTENCIAS(sucursal, sentenciaFactura, sentenciaDetalle, sentenciaCliente, sentenciaActualiza, distintasSeries) VALUES ('" & _
                        sucursal & "', '" & sentencia_encabezado & "', '" & sentencia_detalle & "', '" & sentencia_clientes & "', '" & sentencia_actualiza & "', '" & distintas_series & "')"
        Else
            sentencia = "UPDATE OF_SENTENCIAS SET sentenciaFactura = '" & sentencia_encabezado & "', sentenciaDetalle = '" & sentencia_detalle & "', sentenciaCliente = '" & _
                        sentencia_clientes & "', sentenciaActualiza = '" & sentencia_actualiza & "', distintasSeries = '" & distintas_series & "' WHERE sucursal = '" & _
                        sucursal & "'"
        End If


        BD.ejecuta_sentencia(sentencia)
        ' Only the write's error is kept; the count query's error is never checked.
        Me.strMensajeDeError = BD.mensaje_de_error
        sentencia = Nothing
        valor = Nothing
        BD.Dispose()
        GC.Collect()
    End Sub

    Public Sub obtener_datos(ByVal sucursal As String)
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' If datos is Nothing, indexing it inside the Try throws, and that exception's message is
        ' stored.
        Dim datos As DataRow = BD.obtener_renglon("SELECT * FROM OF_SENTENCIAS WHERE sucursal = '" & Replace(sucursal, "'", "''") & "'")

        ' On a read error the cached fields keep their earlier values.
        If BD.mensaje_de_error = "" Then
            strMensajeDeError = ""
            Try
                ' ToString turns DBNull columns into empty strings. If a column is missing, fields
                ' assigned before it change, but the later ones keep their earlier values.
                strSucursal = datos("sucursal").ToString
                strFactura = datos("sentenciaFactura").ToString
                strDetalle = datos("sentenciaDetalle").ToString
                strCliente = datos("sentenciaCliente").ToString
                strActualiza = datos("sentenciaActualiza").ToString
                strDiferentesSeries = datos("distintasSeries").ToString
            Catch ex As Exception
                strMensajeDeError = ex.Message
            End Try
        Else
            strMensajeDeError = BD.mensaje_de_error
        End If
        datos = Nothing
        BD.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Rellena un combo de series con las series de una sucursal indicada
    ''' </summary>
    Public Sub colocar_series(ByRef combo_series As DevComponents.DotNetBar.Controls.ComboBoxEx, ByVal codigo_sucursal As String, ByVal tipo_conexion As clsConectorBD.clsConectorBD.tipo_de_conexion, ByVal cadena_conexion As String)
        ' The stored statement is read through the settings connection, while the combo's data
        ' comes from tipo_conexion and cadena_conexion.
        Dim BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim sentencia_sel As String = BD.ejecutar_escalar("SELECT distintasSeries FROM OF_SENTENCIAS WHERE sucursal = '" & Replace(codigo_sucursal, "'", "''") & "'")

        ' The TIQUETSCAB fallback applies only when no statement is stored and TipoDesarrollo is
        ' 1.
        If sentencia_sel = "" And My.Settings.TipoDesarrollo = 1 Then
            sentencia_sel = "SELECT DISTINCT SERIE FROM TIQUETSCAB WHERE SERIE LIKE 'F%'"
        End If

        If sentencia_sel <> "" Then
            ' Whichever statement runs must return a column named SERIE, because both
            ' DisplayMember and ValueMember point at it.
            combo_series.DataSource = BD.consultar_tabla_remota(tipo_conexion, cadena_conexion, sentencia_sel)
            ' Errors here are not copied into mensajeDeError.
            If BD.mensaje_de_error = "" Then
                combo_series.DisplayMember = "SERIE"
                combo_series.ValueMember = "SERIE"
            End If
        End If

        sentencia_sel = Nothing
        BD.Dispose()
        GC.Collect()
    End Sub

#End Region


End Class
