''' <summary>
''' Keeps one branch's (sucursal) database connector settings and moves them between three places:
''' the OF_CONECTOR table, a Conexion.txt file next to the executable, and this object's read-only
''' properties. guardar_datos and obtener_datos write and read one table row per branch through a
''' clsConectorBD built from My.Settings.CadenaConexion and TipoConexion. grabar_cadena writes the
''' file, and leer_cadena with obtener_datos_archivo read it back. Most operations report failure by
''' setting mensajeDeError instead of throwing, so callers should check it for an empty string after
''' each call. probar_conexion builds and tests a connection string without writing to the table or
''' the file.
''' </summary>
Public Class clsConector
    Implements IDisposable

    ''' <summary>
    ''' Backs mensajeDeError: guardar_datos, obtener_datos, probar_conexion and grabar_cadena reset
    ''' or overwrite it on each call.
    ''' </summary>
    Private strMensajeDeError As String
    Private strSucursal As String
    Private intTipoDeConexion As Integer
    Private strUsuario As String
    Private strContrasena As String
    Private strServidor As String
    Private strBaseDeDatos As String
    Private esSeguridadIntegrada As Boolean
    Private strRutaBD As String
    Private strCadenaConexion As String

    Public ReadOnly Property sucursal() As String
        Get
            sucursal = strSucursal
        End Get
    End Property

    Public ReadOnly Property tipoConexion As Integer
        Get
            tipoConexion = intTipoDeConexion
        End Get
    End Property

    Public ReadOnly Property usuario As String
        Get
            usuario = strUsuario
        End Get
    End Property

    Public ReadOnly Property contrasena As String
        Get
            contrasena = strContrasena
        End Get
    End Property

    Public ReadOnly Property servidor As String
        Get
            servidor = strServidor
        End Get
    End Property

    Public ReadOnly Property baseDeDatos As String
        Get
            baseDeDatos = strBaseDeDatos
        End Get
    End Property

    Public ReadOnly Property rutaBaseDeDatos As String
        Get
            rutaBaseDeDatos = strRutaBD
        End Get
    End Property

    Public ReadOnly Property cadenaDeConexion As String
        Get
            cadenaDeConexion = strCadenaConexion
        End Get
    End Property

    Public ReadOnly Property seguridadIntegrada As Boolean
        Get
            seguridadIntegrada = esSeguridadIntegrada
        End Get
    End Property

    Public ReadOnly Property mensajeDeError As String
        Get
            mensajeDeError = strMensajeDeError
        End Get
    End Property


    ''' <summary>
    ''' Every field is a String, Integer or Boolean, so assigning Nothing leaves them as Nothing, 0
    ''' and False. No finalizer is declared here, so SuppressFinalize has nothing to skip.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        strMensajeDeError = Nothing
        strSucursal = Nothing
        intTipoDeConexion = Nothing
        strUsuario = Nothing
        strContrasena = Nothing
        strServidor = Nothing
        strBaseDeDatos = Nothing
        esSeguridadIntegrada = Nothing
        strRutaBD = Nothing
        strCadenaConexion = Nothing

        GC.SuppressFinalize(Me)
    End Sub


    ''' <summary>
    ''' Inserts or updates the OF_CONECTOR row for sucursal_conector. The connection string is
    ''' generated from the given parts and stored next to them, so the row holds both the pieces and
    ''' the finished string.
    ''' </summary>
    Public Sub guardar_datos(ByVal sucursal_conector As String, ByVal tipo_conexion As clsConectorBD.clsConectorBD.tipo_de_conexion, ByVal usuario_BD As String, ByVal contrasena_BD As String, ByVal servidor_BD As String, _
                            ByVal base_de_datos As String, ByVal ruta_base_de_datos As String, ByVal seguridad_integrada As Boolean)
        'variables
        Dim conector_BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion),
            SQL As String,
            resultado As String,
            cadena_de_conexion As String

        ' Single quotes are doubled so a value keeps its SQL literal intact: O'Neil becomes
        ' 'O''Neil'.
        resultado = conector_BD.ejecutar_escalar("SELECT COUNT(*) FROM OF_CONECTOR WHERE sucursal = '" & Replace(sucursal_conector, "'", "''") & "'")

        strMensajeDeError = ""

        ' When generation fails, the text this call returns is used as the error message at the
        ' Else branch below.
        cadena_de_conexion = conector_BD.genera_cadena_conexion(tipo_conexion, servidor_BD, base_de_datos, usuario_BD, contrasena_BD, ruta_base_de_datos, seguridad_integrada)

        If conector_BD.mensaje_de_error = "" Then
            'crear SQL
            If (resultado = "" Or resultado = "0") Then
                ' The Boolean is concatenated as text, so the SQL ends in True or False rather
                ' than 1 or 0.
                SQL = "INSERT INTO OF_CONECTOR (sucursal, idTipo, usuario, contrasena, servidor, baseDeDatos, rutaBD, cadenaConexion, seguridadIntegrada) " & _
                      "VALUES ('" & Replace(sucursal_conector, "'", "''") & "', " & CInt(tipo_conexion) & ", '" & _
                      Replace(usuario_BD, "'", "''") & "', '" & Replace(contrasena_BD, "'", "''") & "', '" & Replace(servidor_BD, "'", "''") & "', '" & _
                      Replace(base_de_datos, "'", "''") & "', '" & Replace(ruta_base_de_datos, "'", "''") & "', '" & Replace(cadena_de_conexion, "'", "''") & _
                      "', " & seguridad_integrada & ");"

            Else
                SQL = "UPDATE OF_CONECTOR SET " & _
                      "idTipo = " & CInt(tipo_conexion) & ", " & _
                      "usuario = '" & Replace(usuario_BD, "'", "''") & "', " & _
                      "contrasena = '" & Replace(contrasena_BD, "'", "''") & "', " & _
                      "servidor = '" & Replace(servidor_BD, "'", "''") & "', " & _
                      "baseDeDatos = '" & Replace(base_de_datos, "'", "''") & "', " & _
                      "rutaBD = '" & Replace(ruta_base_de_datos, "'", "''") & "', " & _
                      "cadenaConexion = '" & Replace(cadena_de_conexion, "'", "''") & "', " & _
                      "SeguridadIntegrada = " & seguridad_integrada & " " & _
                      "WHERE sucursal = '" & Replace(sucursal_conector, "'", "''") & "';"

            End If

            conector_BD.ejecuta_sentencia(SQL)

            ' A failed statement leaves its message in mensajeDeError; on success it stays the
            ' empty string set above.
            If conector_BD.mensaje_de_error <> "" Then
                strMensajeDeError = conector_BD.mensaje_de_error

            End If

        Else
            strMensajeDeError = cadena_de_conexion

        End If

        ' The connector is disposed on every path, including after an error.
        conector_BD.Dispose()
        SQL = Nothing
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Loads the branch's OF_CONECTOR row into the fields behind the properties. A failure while
    ''' reading stops partway, so fields set before the failing column keep their new values.
    ''' </summary>
    Public Sub obtener_datos(ByVal sucursal_conector As String)
        'variables
        Dim conector_BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion),
            renglon_dato As DataRow

        renglon_dato = conector_BD.obtener_renglon("SELECT * FROM OF_CONECTOR WHERE sucursal = '" & Replace(sucursal_conector, "'", "''") & "'")
        strMensajeDeError = ""

        ' If renglon_dato is Nothing or a column is missing, the exception is caught and its
        ' message becomes mensajeDeError.
        Try
            strSucursal = renglon_dato.Item("sucursal").ToString
            ' An empty idTipo (for example a DBNull, whose ToString is "") maps to 0 rather than
            ' failing CInt.
            If renglon_dato.Item("idTipo").ToString <> "" Then
                intTipoDeConexion = CInt(renglon_dato.Item("idTipo").ToString)
            Else
                intTipoDeConexion = 0
            End If

            strUsuario = renglon_dato.Item("usuario").ToString
            strContrasena = renglon_dato.Item("contrasena").ToString
            strServidor = renglon_dato.Item("servidor").ToString
            strBaseDeDatos = renglon_dato.Item("baseDeDatos").ToString
            strRutaBD = renglon_dato.Item("rutaBD").ToString
            strCadenaConexion = renglon_dato.Item("cadenaConexion").ToString
            ' A blank value counts as False. Otherwise CBool parses the text, so "True" gives True
            ' and a non-Boolean text throws into the Catch.
            If renglon_dato.Item("SeguridadIntegrada").ToString.Trim = "" Then
                esSeguridadIntegrada = False
            Else
                esSeguridadIntegrada = CBool(renglon_dato.Item("SeguridadIntegrada").ToString)
            End If
        Catch ex As Exception
            strMensajeDeError = ex.Message
        End Try

        conector_BD.Dispose()
        renglon_dato = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Builds a connection string from the given parts and lets clsConectorBD try it. The connector
    ''' is created with an empty string because only its generation and test methods are used here.
    ''' </summary>
    Public Sub probar_conexion(ByVal tipo_conexion As clsConectorBD.clsConectorBD.tipo_de_conexion, ByVal servidor_BD As String, ByVal base_de_datos As String, ByVal usuario_BD As String, ByVal contrasena_BD As String, ByVal rutaBD As String, ByVal seguridad_integrada As Boolean)
        'variables
        Dim conector_BD As New clsConectorBD.clsConectorBD("", clsConectorBD.clsConectorBD.tipo_de_conexion.SQL_Server),
            cadena_de_conexion As String

        cadena_de_conexion = conector_BD.genera_cadena_conexion(tipo_conexion, servidor_BD, base_de_datos, usuario_BD, contrasena_BD, rutaBD, seguridad_integrada)

        ' Generated text containing "Error:" is treated as a failure message and is not tested.
        If cadena_de_conexion.IndexOf("Error:") = -1 Then

            conector_BD.probar_conexion(tipo_conexion, cadena_de_conexion)
            strMensajeDeError = conector_BD.mensaje_de_error

        Else
            strMensajeDeError = cadena_de_conexion

        End If

        conector_BD.Dispose()
        cadena_de_conexion = Nothing
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Returns the first entry of Conexion.txt whose database answers a query, as its raw
    ''' '&amp;'-separated text. If none does, it returns "error&amp;" plus a reason. As a side
    ''' effect, it sets My.Settings.TipoDesarrollo and NombreProducto from the winning entry.
    ''' </summary>
    Public Function leer_cadena() As String

        Dim clave As New clsLicenciaRV, ruta As String, objReader As System.IO.StreamReader, resultado As String, contenido As String, Consulta() As String,
            Conexion As clsConectorBD.clsConectorBD, dtConexion As DataTable, Campo As String, Linea() As String
        ' *** CONTENIDO = Tipo_de_conexion&Cadena de conexión&Nombre del producto, cada conexión separada por %.
        ruta = My.Application.Info.DirectoryPath & "\Conexion.txt"

        ' A missing file returns at once, skipping the cleanup at the end.
        If System.IO.File.Exists(ruta) = True Then
            objReader = New System.IO.StreamReader(ruta)
            'traducir linea
            contenido = objReader.ReadToEnd
            If Not (contenido Is Nothing) Then
                objReader.Close()
                ' The raw file text goes through clsLicenciaRV.Proc_Desencriptado_conexion before
                ' it is split into entries.
                contenido = clave.Proc_Desencriptado_conexion(contenido)
            Else
                objReader.Close()
                contenido = "error&El archivo se encuentra vacío"
            End If

            ' This stays the result if no entry connects.
            resultado = "error&No se pudo iniciar la conexión"
            ' *** BUSCA EN LOS SERVIDORES DISPONIBLES
            Consulta = contenido.Split("%")
            If Consulta(0) <> "error" Then
                ' Entries are tried in file order, and the first that works stops the loop.
                For Each Campo In Consulta
                    Linea = Campo.Split("&")
                    Try
                        ' Field 0 is the connection type and field 1 the connection string. An
                        ' entry with fewer than three fields throws inside the Try, is reported,
                        ' and the loop continues.
                        Conexion = New clsConectorBD.clsConectorBD(Linea(1), Linea(0))
                        ' The query on cat_usuarios is only a probe. Success is judged by an empty
                        ' mensaje_de_error, not by the rows returned.
                        dtConexion = Conexion.consultar_tabla("SELECT * FROM cat_usuarios")
                        If Conexion.mensaje_de_error = "" Then
                            ' Field 2 is a product code that picks TipoDesarrollo and
                            ' NombreProducto. Unknown codes fall back to the same values as the
                            ' first case, 0.
                            Select Case Linea(2)
                                Case "RVFE"
                                    My.Settings.TipoDesarrollo = 0
                                    My.Settings.NombreProducto = "JalriTor Electrónica"
                                Case "DORRILIA"
                                    My.Settings.TipoDesarrollo = 4
                                    My.Settings.NombreProducto = "DORRILIA Escritorio"

                                Case "Ecco"
                                    My.Settings.TipoDesarrollo = 4
                                    My.Settings.NombreProducto = "Ecco Facturas"

                                Case "FC"
                                    My.Settings.TipoDesarrollo = 4
                                    My.Settings.NombreProducto = "FC Escritorio"

                                Case "RFC"
                                    My.Settings.TipoDesarrollo = 4
                                    My.Settings.NombreProducto = "RFC Facturas"

                                Case "TF"
                                    My.Settings.TipoDesarrollo = 4
                                    My.Settings.NombreProducto = "TF Facturas"

                                Case "OXXO"
                                    My.Settings.TipoDesarrollo = 4
                                    My.Settings.NombreProducto = "OXXO CFDI"

                                Case Else  'RVFE
                                    My.Settings.TipoDesarrollo = 0
                                    My.Settings.NombreProducto = "JalriTor Electrónica"
                            End Select
                            ' The whole entry is returned, not just the connection string, so
                            ' obtener_datos_archivo can split out the other fields.
                            resultado = Campo
                            dtConexion.Dispose()
                            Conexion.Dispose()
                            Exit For
                        Else
                            ' A failing entry is shown to the user, but the search still moves on
                            ' to the next entry.
                            MessageBoxes.Show("Error con la cadena de conexion: " & Linea(1) & vbCrLf & Conexion.mensaje_de_error, "Error al cargar la conexion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        dtConexion.Dispose()
                        Conexion.Dispose()
                    Catch ex As Exception
                        MessageBoxes.Show("Error no controlado al iniciar la base de datos." & vbCrLf & ex.Message & vbCrLf & "Cadena de conexion: " & Campo, "Error al conectar a la base de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Next
            Else
                resultado = "error&El archivo se encuentra vacío"
            End If
            objReader.Dispose()
        Else
            resultado = "error&No se encuentra el archivo de conexión"
            Return resultado
        End If

        ruta = Nothing
        GC.Collect()
        Return resultado

    End Function


    ''' <summary>
    ''' Loads the connection settings from Conexion.txt into the fields via leer_cadena, tagging
    ''' them with the fixed branch "ZZ".
    ''' </summary>
    Public Sub obtener_datos_archivo()

        Dim resultado As String, resultados() As String

        resultado = leer_cadena()

        ' *** TIPO DE CONEDXION & CADENA DE CONEXION & TIPO DE BASE DE DATOS
        resultados = resultado.Split("&")

        ' The branch is set before the error check, so it reads "ZZ" even when loading fails.
        strSucursal = "ZZ"

        If resultados(0) = "error" Then
            strMensajeDeError = resultados(1)
            Return
        End If

        ' Implicit String-to-Integer conversion; a non-numeric first field throws here rather than
        ' setting mensajeDeError.
        intTipoDeConexion = resultados(0)
        strCadenaConexion = resultados(1)

        ' The individual parts are filled only when all eight fields are present, which matches
        ' the layout grabar_cadena writes. Shorter entries leave them unchanged.
        If resultados.Length > 7 Then
            strUsuario = resultados(3)
            strContrasena = resultados(4)
            strServidor = resultados(5)
            strBaseDeDatos = resultados(6)
            strRutaBD = resultados(7)
        End If

    End Sub

    ''' <summary>
    ''' Replaces Conexion.txt with one '&amp;'-separated line describing the connection, and keeps
    ''' the generated string in cadenaDeConexion. Integrated security is always passed as False.
    ''' </summary>
    Public Sub grabar_cadena(ByVal tipo_de_conexion As Integer, ByVal usuario_bd As String, ByVal contrasena_bd As String, ByVal servidor_bd As String, ByVal base_de_datos As String, ByVal ruta_bd As String)

        Dim conector_BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objWriter As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Conexion.txt"), linea As String

        'ASIGNACION DE VALORES
        strMensajeDeError = ""


        strCadenaConexion = conector_BD.genera_cadena_conexion(tipo_de_conexion, servidor_bd, base_de_datos, usuario_bd, contrasena_bd, ruta_bd, False)

        ' Resulting layout: type&connection string&type&user&password&server&database&path. For
        ' example, type 1 gives "1&<string>&1&user&...".
        linea = tipo_de_conexion.ToString()
        linea = linea & "&" & strCadenaConexion
        linea = linea & "&" & tipo_de_conexion
        linea = linea & "&" & usuario_bd
        linea = linea & "&" & contrasena_bd
        linea = linea & "&" & servidor_bd
        linea = linea & "&" & base_de_datos
        linea = linea & "&" & ruta_bd

        ' A write failure becomes mensajeDeError, and the Finally closes the file either way.
        Try
            objWriter.WriteLine(linea)
        Catch ex As Exception
            strMensajeDeError = ex.Message
        Finally
            objWriter.Close()
        End Try
        conector_BD.Dispose()

        linea = Nothing
        objWriter = Nothing

        GC.Collect()

    End Sub


End Class
