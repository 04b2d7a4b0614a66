''' <summary>
''' Manages application users and profiles, and authenticates logins. Most methods read cat_usuarios
''' or cat_perfiles into DataTables for grids, or write an edited table back, each through a
''' clsConectorBD built from My.Settings. autenticar_usuario instead asks clsConector for the
''' connection string and type stored for the given branch, then checks the credentials against
''' SA3010 on that connection and fills the code, name and series properties. mensajeDeError carries
''' the last error text, but autenticar_usuario only sets it on failure, so an earlier message can
''' survive a successful login. Dispose clears the message, code and name, but not the series.
''' </summary>
Public Class clsUsuario

    Implements IDisposable

    Private disposedValue As Boolean = False        ' Para detectar llamadas redundantes
    Private strMensajeDeError As String

    ''' <summary>
    ''' These three fields are filled only by a successful autenticar_usuario.
    ''' </summary>
    Private strCodigoUsuario As String
    Private strNombreUsuario As String
    Private strSerieOriginal As String

#Region "Propiedades"

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return strMensajeDeError
        End Get
    End Property

    Public ReadOnly Property codigoUsuario() As String
        Get
            Return strCodigoUsuario
        End Get
    End Property

    Public ReadOnly Property nombreUsuario() As String
        Get
            Return strNombreUsuario
        End Get
    End Property

    Public ReadOnly Property serie() As String
        Get
            Return strSerieOriginal
        End Get
    End Property

#End Region

#Region "Métodos"

    Public Function obtener_usuarios() As DataTable
        Dim dt As DataTable
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        ' The filter usr_perfilID > 0 leaves out users with profile 0 or lower. In the same way,
        ' colocar_tipo_usuario offers only profiles with per_ID > 0.
        dt = bd_aux.consultar_tabla("SELECT usr_ID, usr_usuario, usr_clave, usr_perfilID, usr_estatus FROM  cat_usuarios WHERE usr_perfilID > 0")
        strMensajeDeError = bd_aux.mensaje_de_error
        bd_aux.Dispose()
        Return dt
    End Function

    Public Function obtener_perfiles() As DataTable
        Dim dt As DataTable
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        dt = bd_aux.consultar_tabla("SELECT * FROM cat_perfiles")
        strMensajeDeError = bd_aux.mensaje_de_error
        bd_aux.Dispose()
        Return dt
    End Function

    Public Sub colocar_tipo_usuario(ByRef combo_usuario As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn)

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        combo_usuario.DataSource = bd_aux.consultar_tabla("SELECT per_ID, per_descripcion FROM cat_perfiles WHERE per_ID > 0")
        combo_usuario.ValueMember = "per_ID"
        combo_usuario.DisplayMember = "per_descripcion"

        strMensajeDeError = bd_aux.mensaje_de_error

        bd_aux.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' On MySQL connections only, new rows are numbered before saving. MAX(usr_ID) is read once,
    ''' then each non-deleted row with an empty usr_ID gets the next value; a maximum of 7 and two
    ''' new rows gives 8 and 9. Deleted rows are skipped because reading Item on a deleted DataRow
    ''' throws. Other connection types send the rows unchanged.
    ''' </summary>
    Public Sub actualizar_usuarios(ByVal tabla_usuarios As DataTable)
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim intUltimoID As Integer
        Dim i As Integer

        If My.Settings.TipoConexion = clsConectorBD.clsConectorBD.tipo_de_conexion.mysql Then
            intUltimoID = CInt(bd_aux.ejecutar_escalar("SELECT MAX(usr_ID) FROM cat_usuarios"))

            For i = 0 To tabla_usuarios.Rows.Count - 1
                If Not tabla_usuarios.Rows(i).RowState = DataRowState.Deleted Then
                    If tabla_usuarios.Rows(i).Item("usr_ID").ToString = "" Then
                        intUltimoID += 1
                        tabla_usuarios.Rows(i).Item("usr_ID") = intUltimoID
                    End If
                End If
            Next
        End If

        bd_aux.acutalizar_tabla(tabla_usuarios, "cat_usuarios")
        strMensajeDeError = bd_aux.mensaje_de_error

        bd_aux.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' This uses the same numbering as actualizar_usuarios, applied to per_ID and cat_perfiles,
    ''' before the table is saved.
    ''' </summary>
    Public Sub actualizar_perfiles(ByVal tabla_usuarios As DataTable)

        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim intUltimoID As Integer
        Dim i As Integer

        If My.Settings.TipoConexion = clsConectorBD.clsConectorBD.tipo_de_conexion.mysql Then
            intUltimoID = CInt(bd_aux.ejecutar_escalar("SELECT MAX(per_ID) FROM cat_perfiles"))

            For i = 0 To tabla_usuarios.Rows.Count - 1
                If Not tabla_usuarios.Rows(i).RowState = DataRowState.Deleted Then
                    If tabla_usuarios.Rows(i).Item("per_ID").ToString = "" Then
                        intUltimoID += 1
                        tabla_usuarios.Rows(i).Item("per_ID") = intUltimoID
                    End If
                End If
            Next
        End If

        bd_aux.acutalizar_tabla(tabla_usuarios, "cat_perfiles")

        strMensajeDeError = bd_aux.mensaje_de_error

        bd_aux.Dispose()
        GC.Collect()


    End Sub

    ''' <summary>
    ''' Returns per_permisos for the profile whose per_ID equals codigo_usuario. strErrores holds
    ''' that value despite its name. The argument is inserted unquoted, so it must be the numeric
    ''' profile ID; "2" gives "WHERE per_ID = 2".
    ''' </summary>
    Public Function obtener_permisos(ByVal codigo_usuario As String) As String

        Dim strSql, strErrores As String
        Dim bd_aux As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        strSql = "SELECT per_permisos FROM cat_perfiles WHERE per_ID = " & codigo_usuario & ""
        strErrores = bd_aux.ejecutar_escalar(strSql)
        strMensajeDeError = bd_aux.mensaje_de_error

        bd_aux.Dispose()
        GC.Collect()

        Return strErrores

    End Function

    Public Sub autenticar_usuario(ByVal usuario As String, ByVal contrasena As String, ByVal sucursal As String)

        Dim strSentencia As String
        Dim row_cuenta As DataRow

        Dim clase_bd As clsConectorBD.clsConectorBD

        Dim csucursal As New clsConector
        ' The branch's own connection data decides which database is checked; an empty connection
        ' string stops the login with a message.
        csucursal.obtener_datos(sucursal)

        If csucursal.mensajeDeError = "" Then
            If Not csucursal.cadenaDeConexion = "" Then

                clase_bd = New clsConectorBD.clsConectorBD(csucursal.cadenaDeConexion, CType(csucursal.tipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

                ' Matches a row whose D_E_L_E_T_ column is not '*' and whose A3_NOME and A3_PASS
                ' equal the input exactly, with single quotes doubled. The aliases Codigo, Nombre
                ' and Serie are what the lines below read.
                strSentencia = "SELECT A3_COD Codigo, A3_NOME Nombre, A3_SERIE Serie FROM SA3010 WHERE SA3010.D_E_L_E_T_ <> '*' AND A3_NOME = '" & Replace(usuario, "'", "''") & "' AND A3_PASS = '" & Replace(contrasena, "'", "''") & "'"
                row_cuenta = clase_bd.obtener_renglon(strSentencia)
                If clase_bd.mensaje_de_error = "" Then

                    ' "codigo" still finds the Codigo column, because a DataRow falls back to a
                    ' case-insensitive name lookup. An empty code is treated as a failed login.
                    If Not row_cuenta.Item("codigo").ToString = "" Then
                        strCodigoUsuario = row_cuenta.Item("Codigo").ToString
                        strNombreUsuario = row_cuenta.Item("Nombre").ToString
                        strSerieOriginal = row_cuenta.Item("Serie").ToString
                    Else
                        strMensajeDeError = "El usuario no pudo autenticarse"
                    End If
                Else
                    strMensajeDeError = clase_bd.mensaje_de_error
                End If
                clase_bd.Dispose()
            Else
                strMensajeDeError = "No ha configurado la cadena de conexión"
            End If
        Else
            strMensajeDeError = csucursal.mensajeDeError
        End If

        csucursal.Dispose()
        row_cuenta = Nothing
        GC.Collect()

    End Sub

#End Region

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' strSerieOriginal is not cleared here, so serie still returns its value after Dispose.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            strMensajeDeError = Nothing
            strCodigoUsuario = Nothing
            strNombreUsuario = Nothing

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
