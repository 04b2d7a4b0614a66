Imports System.Security.Cryptography

Public Class frmLogin

    Private Sub Salir() Handles btnSalir.Click
        End
    End Sub

    ''' <summary>
    ''' Hashes the text with MD5 over its UTF-8 bytes and returns the digest as lowercase hex, two
    ''' characters per byte, so the result is always 32 characters long.
    ''' </summary>
    Private Function encriptar(ByVal contraseña As String) As String
        Dim encriptador = New System.Security.Cryptography.MD5CryptoServiceProvider()

        Dim entrada As Byte() = System.Text.Encoding.UTF8.GetBytes(contraseña)

        Dim hash As Byte() = encriptador.ComputeHash(entrada)

        Dim salida As New System.Text.StringBuilder()

        For i As Integer = 0 To hash.Length - 1
            salida.Append(hash(i).ToString("x2"))
        Next
        encriptar = salida.ToString

    End Function

    ''' <summary>
    ''' Doubles each backslash and each single quote so the value can sit inside a quoted SQL
    ''' literal, for example O'Brien becomes O''Brien; Nothing becomes an empty string.
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Validates the typed credentials against cat_usuarios and, on a match, records the user's
    ''' identity in the application settings and disposes this form.
    ''' </summary>
    Private Sub Entrar() Handles btnEntrar.Click

        Me.TopMost = False

        Try
            If txtUsuario.Text <> "" And txtContrasena.Text <> "" Then
                Dim Tabla_Usuarios As New DataTable
                Dim cnn As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Dim usuarios As String
                ' Counts users with a positive profile and an active status; that count decides
                ' which lookup query runs below.
                usuarios = cnn.ejecutar_escalar("SELECT Count(*) FROM cat_usuarios WHERE usr_perfilID > 0 AND usr_estatus = true")
                Dim num_usuarios As Integer = 0
                If (usuarios <> "" Or usuarios Is Nothing = False) Then
                    num_usuarios = usuarios
                End If
                ' When no such user exists, any row matching the name and password is accepted
                ' whatever its status or profile; otherwise only active users with a positive
                ' profile can match.
                If num_usuarios = 0 Then
                    Tabla_Usuarios = cnn.consultar_tabla("SELECT * FROM cat_usuarios WHERE usr_usuario = '" & EscaparSQL(txtUsuario.Text) & "' AND usr_clave = '" & EscaparSQL(txtContrasena.Text) & "'")
                Else
                    Tabla_Usuarios = cnn.consultar_tabla("SELECT * FROM cat_usuarios WHERE usr_estatus = TRUE AND usr_perfilID > 0  AND usr_usuario = '" & EscaparSQL(txtUsuario.Text) & "' AND usr_clave = '" & EscaparSQL(txtContrasena.Text) & "'")
                End If

                ' An empty error message from the connector means the query itself succeeded.
                If cnn.mensaje_de_error = "" Then
                    If Tabla_Usuarios.Rows.Count > 0 Then
                        ' Only the stored values are trimmed, so a stored "ana " matches a typed
                        ' "ana", but a typed "ana " does not match.
                        If Trim(Tabla_Usuarios.Rows(0).Item("usr_usuario").ToString) = txtUsuario.Text And Trim(Tabla_Usuarios.Rows(0).Item("usr_clave").ToString) = txtContrasena.Text Then

                            ' The constructor clears UsuarioCD, so it is non-empty only after a
                            ' successful login here.
                            My.Settings.UsuarioCD = txtUsuario.Text
                            ' CInt throws if usr_ID is not numeric, and the Catch below reports
                            ' that as a database error.
                            My.Settings.UsuarioID = CInt(Tabla_Usuarios.Rows(0).Item("usr_ID").ToString)
                            My.Settings.UsuarioPerfilID = Tabla_Usuarios.Rows(0).Item("usr_perfilID").ToString

                            Tabla_Usuarios = Nothing
                            cnn.Dispose()
                            Me.Dispose()
                            GC.Collect()

                        Else
                            MessageBoxes.Show("Error de autenticacion", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        MessageBoxes.Show("Error de autenticación", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBoxes.Show("Hubo un error al intentar conectarse a la base de datos" & vbCrLf &
                                      cnn.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                cnn.Dispose()
                GC.Collect()
            Else
                MessageBoxes.Show("Introduzca los datos necesarios", "Faltan datos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Every exception in the handler, including conversion failures, ends up here.
            MessageBoxes.Show("Error al conectarse a la base de datos." & vbCrLf & ex.Message, "Error en base de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets new typing replace the previous entry.
    ''' </summary>
    Private Sub txtUsuario_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsuario.GotFocus
        txtUsuario.SelectAll()
    End Sub

    Private Sub txtContrasena_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtContrasena.GotFocus
        txtContrasena.SelectAll()
    End Sub

    ''' <summary>
    ''' Resets the stored user name before the form is shown.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        My.Settings.UsuarioCD = ""

    End Sub

End Class
