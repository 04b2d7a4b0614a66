Option Explicit On
Option Strict On

''' <summary>
''' Wraps the cat_sucursales table. Each method builds its own clsConectorBD from My.Settings, runs
''' its statement, copies any error text into _strMensajeDeError and disposes the connector, so no
''' connection is held between calls. Only obtener_datos and obtener_datos_sucursal_insertada fill
''' the private fields behind the read-only properties; the insert, update and delete methods leave
''' those fields as they were.
''' </summary>
Public Class clsSucursales
    Implements IDisposable

    ''' <summary>
    ''' Set by Dispose(Boolean) so its body runs once, however many times Dispose is called.
    ''' </summary>
    Private _disposedValue As Boolean = False


    ''' <summary>
    ''' Error text of the most recent method that writes it. obtener_datos,
    ''' obtener_datos_sucursal_insertada and eliminar_sucursal reset it to "" first.
    ''' colocar_sucursales never touches it, so an older message can remain after that call.
    ''' </summary>
    Private _strMensajeDeError As String

    ''' <summary>
    ''' The branch fields stay Nothing or 0 until a successful obtener_datos or
    ''' obtener_datos_sucursal_insertada, and keep their old values when a later load fails before
    ''' reaching them.
    ''' </summary>
    Private _intID As Integer
    Private _intEmpresaID As Integer
    Private _strNombre As String
    Private _strEslogan As String
    Private _strTelefono As String
    Private _strPaginaWeb As String
    Private _strCorreo As String

    Private _strCalle As String
    Private _strNoExterior As String
    Private _strNoInterior As String
    Private _strColonia As String
    Private _strLocalidad As String
    Private _strReferencia As String
    Private _strMunicipio As String
    Private _strEstado As String
    Private _strPais As String
    Private _strCodigoPostal As String
    Private _strRutalLogo As String

#Region "Propiedades"
    ''' <summary>
    ''' Check this after each call. An empty string means the last method that set it reported no
    ''' error.
    ''' </summary>
    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return _intID
        End Get
    End Property

    Public ReadOnly Property empresaID() As Integer
        Get
            Return _intEmpresaID
        End Get
    End Property

    Public ReadOnly Property eslogan() As String
        Get
            Return _strEslogan
        End Get
    End Property

    Public ReadOnly Property telefono() As String
        Get
            Return _strTelefono
        End Get
    End Property

    Public ReadOnly Property paginaWeb() As String
        Get
            Return _strPaginaWeb
        End Get
    End Property

    Public ReadOnly Property correo() As String
        Get
            Return _strCorreo
        End Get
    End Property

    Public ReadOnly Property nombre() As String
        Get
            Return _strNombre
        End Get
    End Property


    Public ReadOnly Property calle() As String
        Get
            Return _strCalle
        End Get
    End Property

    Public ReadOnly Property noExterior() As String
        Get
            Return _strNoExterior
        End Get
    End Property
    Public ReadOnly Property noInterior() As String
        Get
            Return _strNoInterior
        End Get
    End Property

    Public ReadOnly Property colonia() As String
        Get
            Return _strColonia
        End Get
    End Property

    Public ReadOnly Property localidad() As String
        Get
            Return _strLocalidad
        End Get
    End Property

    Public ReadOnly Property referencia() As String
        Get
            Return _strReferencia
        End Get
    End Property


    Public ReadOnly Property municipio() As String
        Get
            Return _strMunicipio
        End Get
    End Property

    Public ReadOnly Property estado() As String
        Get
            Return _strEstado
        End Get
    End Property

    Public ReadOnly Property pais() As String
        Get
            Return _strPais
        End Get
    End Property

    Public ReadOnly Property codigoPostal() As String
        Get
            Return _strCodigoPostal
        End Get
    End Property

    Public ReadOnly Property rutaLogo() As String
        Get
            Return _strRutalLogo
        End Get
    End Property

#End Region


#Region "Métodos"

    ''' <summary>
    ''' Binds the combo to the branches of one company, ordered by suc_ID. The aliases descripcion
    ''' and id in the SELECT must match the DisplayMember and ValueMember names set below, or the
    ''' combo shows the wrong text or value. Errors from the query are not copied to mensajeDeError.
    ''' </summary>
    Public Sub colocar_sucursales(ByVal combo_sucursales As DevComponents.DotNetBar.Controls.ComboBoxEx, ByVal intEmpresaID As Integer)

        Dim strSentencia As String

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        ' intEmpresaID is an Integer, so it concatenates as plain digits. For example, 3 gives
        ' "... WHERE suc_empresaID = 3 ORDER BY suc_ID".
        strSentencia = "SELECT suc_nombre AS descripcion, suc_ID AS id FROM cat_sucursales WHERE suc_empresaID = " & intEmpresaID & " ORDER BY suc_ID"
        combo_sucursales.DataSource = bd_aux.consultar_tabla(strSentencia)
        combo_sucursales.DisplayMember = "descripcion"
        combo_sucursales.ValueMember = "id"

        ' The DataTable stays bound to the combo after the connector that produced it is disposed.
        bd_aux.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Inserts one branch row. suc_ID is not in the column list, so the database must assign it,
    ''' and obtener_datos_sucursal_insertada reads it back. strEmpresaID is an Integer despite its
    ''' prefix and goes into the statement unquoted.
    ''' </summary>
    Public Sub insertar_sucursal( _
    ByVal strEmpresaID As Integer, _
    ByVal strNombre As String, _
    ByVal strEslogan As String, _
    ByVal strTelefono As String, _
    ByVal strPaginaWeb As String, _
    ByVal strCorreo As String, _
    ByVal strCalle As String, _
    ByVal strNoExterior As String, _
    ByVal strNoInterior As String, _
    ByVal strColonia As String, _
    ByVal strLocalidad As String, _
    ByVal strReferencia As String, _
    ByVal strMunicipio As String, _
    ByVal strEstado As String, _
    ByVal strPais As String, _
    ByVal strCodigoPostal As String, _
    ByVal strRutaLogo As String)

        Dim strSentencia As String

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        ' The 17 column names and the 17 values below must stay in the same order; a shifted entry
        ' stores data in the wrong column. Each string value is passed through the LimpiarBD
        ' extension and wrapped in single quotes.
        strSentencia = "INSERT INTO cat_sucursales(suc_empresaID, suc_nombre, suc_eslogan, " & _
                        "suc_telefono, " & _
                        "suc_paginaweb, " & _
                        "suc_correo, " & _
                        "suc_calle, " & _
                        "suc_noexterior, " & _
                        "suc_nointerior, " & _
                        "suc_colonia, " & _
                        "suc_localidad, " & _
                        "suc_referencia, " & _
                        "suc_municipio, " & _
                        "suc_estado, " & _
                        "suc_pais, " & _
                        "suc_codigopostal, " & _
                        "suc_rutalogo) values (" & _
                        strEmpresaID & ", '" & _
                        strNombre.LimpiarBD & "', '" & _
                        strEslogan.LimpiarBD & "', '" & _
                        strTelefono.LimpiarBD & "', '" & _
                        strPaginaWeb.LimpiarBD & "', '" & _
                        strCorreo.LimpiarBD & "', '" & _
                        strCalle.LimpiarBD & "', '" & _
                        strNoExterior.LimpiarBD & "', '" & _
                        strNoInterior.LimpiarBD & "', '" & _
                        strColonia.LimpiarBD & "', '" & _
                        strLocalidad.LimpiarBD & "', '" & _
                        strReferencia.LimpiarBD & "', '" & _
                        strMunicipio.LimpiarBD & "', '" & _
                        strEstado.LimpiarBD & "', '" & _
                        strPais.LimpiarBD & "', '" & _
                        strCodigoPostal.LimpiarBD & "', '" & _
                        strRutaLogo.LimpiarBD & "'); "

        ' The statement's error text, or an empty string, becomes mensajeDeError for the caller.
        bd_aux.ejecuta_sentencia(strSentencia)
        _strMensajeDeError = bd_aux.mensaje_de_error
        bd_aux.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Rewrites every column of the row with suc_ID = intID except suc_ID and suc_empresaID, so a
    ''' branch cannot be moved to another company here. Every text parameter is written, so the
    ''' caller must pass current values even for fields that did not change.
    ''' </summary>
    Public Sub actualizar_sucursal( _
    ByVal intID As Integer, _
    ByVal strNombre As String, _
    ByVal strEslogan As String, _
    ByVal strTelefono As String, _
    ByVal strPaginaWeb As String, _
    ByVal strCorreo As String, _
    ByVal strCalle As String, _
    ByVal strNoExterior As String, _
    ByVal strNoInterior As String, _
    ByVal strColonia As String, _
    ByVal strLocalidad As String, _
    ByVal strReferencia As String, _
    ByVal strMunicipio As String, _
    ByVal strEstado As String, _
    ByVal strPais As String, _
    ByVal strCodigoPostal As String, _
    ByVal strRutaLogo As String)

        Dim strSentencia As String
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        ' Each value has its single quotes doubled before quoting, so Centro's becomes 'Centro''s'
        ' in the statement. This method uses Replace, while insertar_sucursal uses LimpiarBD.
        strSentencia = "UPDATE cat_sucursales SET" & _
                        " suc_nombre = '" & Replace(strNombre, "'", "''") & "', " & _
                        "suc_eslogan = '" & Replace(strEslogan, "'", "''") & "', " & _
                        "suc_telefono = '" & Replace(strTelefono, "'", "''") & "', " & _
                        "suc_paginaweb = '" & Replace(strPaginaWeb, "'", "''") & "', " & _
                        "suc_correo = '" & Replace(strCorreo, "'", "''") & "', " & _
                        "suc_calle = '" & Replace(strCalle, "'", "''") & "', " & _
                        "suc_noexterior = '" & Replace(strNoExterior, "'", "''") & "', " & _
                        "suc_nointerior = '" & Replace(strNoInterior, "'", "''") & "', " & _
                        "suc_colonia = '" & Replace(strColonia, "'", "''") & "', " & _
                        "suc_localidad = '" & Replace(strLocalidad, "'", "''") & "', " & _
                        "suc_referencia = '" & Replace(strReferencia, "'", "''") & "', " & _
                        "suc_municipio = '" & Replace(strMunicipio, "'", "''") & "', " & _
                        "suc_estado = '" & Replace(strEstado, "'", "''") & "', " & _
                        "suc_pais = '" & Replace(strPais, "'", "''") & "', " & _
                        "suc_codigopostal = '" & Replace(strCodigoPostal, "'", "''") & "' , " & _
                        "suc_rutalogo = '" & Replace(strRutaLogo, "'", "''") & "' " & _
                        "WHERE suc_ID = " & intID & ";"

        ' If no row has suc_ID = intID, the UPDATE changes nothing, and this method does not check
        ' the row count.
        bd_aux.ejecuta_sentencia(strSentencia)

        _strMensajeDeError = bd_aux.mensaje_de_error

        bd_aux.Dispose()

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Loads the row with suc_ID = intID into the fields. A connector error leaves every field
    ''' unchanged. An exception while reading the row is caught and its message stored; fields
    ''' assigned before the exception keep their new values and later ones keep their old ones.
    ''' </summary>
    Public Sub obtener_datos(ByVal intID As Integer)

        Dim strSentencia As String
        Dim row As DataRow

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        _strMensajeDeError = ""

        strSentencia = "SELECT * FROM cat_sucursales WHERE suc_ID = " & intID
        row = bd_aux.obtener_renglon(strSentencia)

        ' If obtener_renglon returns Nothing without an error message, the first row.Item call
        ' throws inside the Try, so its message ends up in mensajeDeError.
        If bd_aux.mensaje_de_error = "" Then
            Try
                _intID = CType(row.Item("suc_ID"), Integer)
                _intEmpresaID = CInt(row.Item("suc_empresaID"))
                ' CStr throws on a DBNull column, while .ToString returns "". So a NULL in
                ' suc_nombre, the address columns or suc_codigopostal aborts the load, but a NULL
                ' eslogan, telefono, paginaweb, correo or rutalogo becomes an empty string.
                _strNombre = CStr(row("suc_nombre"))
                _strEslogan = row("suc_eslogan").ToString
                _strTelefono = row("suc_telefono").ToString
                _strPaginaWeb = row("suc_paginaweb").ToString
                _strCorreo = row("suc_correo").ToString
                _strCalle = CStr(row("suc_calle"))
                _strNoExterior = CStr(row("suc_noexterior"))
                _strNoInterior = CStr(row("suc_nointerior"))
                _strColonia = CStr(row("suc_colonia"))
                _strLocalidad = CStr(row("suc_localidad"))
                _strReferencia = CStr(row("suc_referencia"))
                _strMunicipio = CStr(row("suc_municipio"))
                _strEstado = CStr(row("suc_estado"))
                _strPais = CStr(row("suc_pais"))
                _strCodigoPostal = CStr(row("suc_codigopostal"))
                _strRutalLogo = row("suc_rutalogo").ToString

            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try

        Else
            _strMensajeDeError = bd_aux.mensaje_de_error()
        End If

        bd_aux.Dispose()
        row = Nothing
        GC.Collect()

    End Sub


    ''' <summary>
    ''' Loads the row with the largest suc_ID, using two queries on the same connector. It then maps
    ''' the columns exactly as obtener_datos does, including which columns tolerate NULL.
    ''' </summary>
    Public Sub obtener_datos_sucursal_insertada()

        Dim strSentencia As String
        Dim row As DataRow
        Dim intLastID As Integer

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        _strMensajeDeError = ""

        strSentencia = "SELECT MAX(suc_ID) FROM cat_sucursales"
        row = bd_aux.obtener_renglon(strSentencia)

        ' If the MAX query fails, returns no row or returns NULL because the table is empty,
        ' intLastID stays 0. The second query then looks up suc_ID = 0, and its outcome decides
        ' mensajeDeError.
        If bd_aux.mensaje_de_error = "" AndAlso row IsNot Nothing AndAlso Not IsDBNull(row.Item(0)) Then
            intLastID = CInt(row.Item(0))
        End If

        ' For example, MAX(suc_ID) = 12 gives "SELECT * FROM cat_sucursales WHERE suc_ID = 12".
        strSentencia = "SELECT * FROM cat_sucursales WHERE suc_ID = " & intLastID
        row = bd_aux.obtener_renglon(strSentencia)

        If bd_aux.mensaje_de_error = "" Then
            Try
                _intID = CType(row.Item("suc_ID"), Integer)
                _intEmpresaID = CInt(row.Item("suc_empresaID"))
                _strNombre = CStr(row("suc_nombre"))
                _strEslogan = row("suc_eslogan").ToString
                _strTelefono = row("suc_telefono").ToString
                _strPaginaWeb = row("suc_paginaweb").ToString
                _strCorreo = row("suc_correo").ToString
                _strCalle = CStr(row("suc_calle"))
                _strNoExterior = CStr(row("suc_noexterior"))
                _strNoInterior = CStr(row("suc_nointerior"))
                _strColonia = CStr(row("suc_colonia"))
                _strLocalidad = CStr(row("suc_localidad"))
                _strReferencia = CStr(row("suc_referencia"))
                _strMunicipio = CStr(row("suc_municipio"))
                _strEstado = CStr(row("suc_estado"))
                _strPais = CStr(row("suc_pais"))
                _strCodigoPostal = CStr(row("suc_codigopostal"))
                _strRutalLogo = row("suc_rutalogo").ToString

            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try

        Else
            _strMensajeDeError = bd_aux.mensaje_de_error()
        End If

        bd_aux.Dispose()
        row = Nothing

        GC.Collect()

    End Sub

    ''' <summary>
    ''' The ID arrives as text and is converted with CInt before the query is built. "7" becomes
    ''' "WHERE suc_ID = 7;", while text such as "abc" throws InvalidCastException out of this method
    ''' before any statement runs.
    ''' </summary>
    Public Sub eliminar_sucursal(ByVal intID As String)

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        _strMensajeDeError = ""

        Dim strSentencia As String
        strSentencia = "DELETE FROM cat_sucursales WHERE suc_ID = " & CInt(intID) & ";"
        bd_aux.ejecuta_sentencia(strSentencia)


        If bd_aux.mensaje_de_error = "" Then
            ' A statement that runs without error but reports 0 or -1 affected rows is still
            ' reported as a failure. For example, deleting an ID that does not exist gives 0 rows,
            ' so mensajeDeError becomes "No se pudo borrar la sucursal".
            If bd_aux.numero_de_renglones = 0 Or bd_aux.numero_de_renglones = -1 Then
                _strMensajeDeError = "No se pudo borrar la sucursal"
            End If
        Else
            _strMensajeDeError = bd_aux.mensaje_de_error
        End If

        bd_aux.Dispose()

    End Sub

#End Region


#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The class holds no connection between calls, so disposing only marks the instance as
        ' disposed.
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

'*************************************************************************************************FIN
