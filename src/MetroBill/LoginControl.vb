Imports DevComponents.DotNetBar

Namespace MetroBill
''' <summary>
''' Panel of frmPrincipal (Start › Utilerías › Cambiar de usuario) to enter as another user. It
''' checks the user as frmLogin does and, on success, makes that user the current one.
''' </summary>
Public Class LoginControl

#Region "Propiedades"
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If value Is _Commands Then Return
            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property

    Private _Commands As MetroBillCommands

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.LoginCommands.Save
            Me.cancelButton.Command = newValue.LoginCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Checks user and password against cat_usuarios. While no active user with a profile exists any
    ''' stored user may enter; otherwise only active users with a profile. On success the user
    ''' becomes the current one (UsuarioCD, UsuarioID, UsuarioPerfilID) and True is returned.
    ''' </summary>
    Public Function Entrar() As Boolean
        If txtUsuario.Text = "" Or txtContrasena.Text = "" Then
            MessageBoxes.Show("Introduzca los datos necesarios", "Faltan datos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim cnn As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim usuarios As DataTable = cnn.consultar_tabla("SELECT usr_ID, usr_usuario, usr_clave, usr_perfilID, usr_estatus FROM cat_usuarios")
        Dim mensaje As String = cnn.mensaje_de_error
        cnn.Dispose()
        GC.Collect()
        If mensaje <> "" Then
            MessageBoxes.Show("Hubo un error al intentar conectarse a la base de datos" & vbCrLf & mensaje, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' The values are compared here, so no typed text goes into the SQL.
        Dim activos As Integer = 0
        For Each fila As DataRow In usuarios.Rows
            If EsActivo(fila) Then activos += 1
        Next
        For Each fila As DataRow In usuarios.Rows
            If Trim(fila("usr_usuario").ToString) = txtUsuario.Text And Trim(fila("usr_clave").ToString) = txtContrasena.Text And (activos = 0 Or EsActivo(fila)) Then
                My.Settings.UsuarioCD = txtUsuario.Text
                My.Settings.UsuarioID = CInt(fila("usr_ID").ToString)
                My.Settings.UsuarioPerfilID = fila("usr_perfilID").ToString
                Return True
            End If
        Next
        MessageBoxes.Show("Error de autenticación", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Return False
    End Function

    ''' <summary>
    ''' Active user with a profile (usr_estatus true and usr_perfilID greater than 0).
    ''' </summary>
    Private Function EsActivo(ByVal fila As DataRow) As Boolean
        Return Not IsDBNull(fila("usr_estatus")) AndAlso CBool(fila("usr_estatus")) AndAlso Val(fila("usr_perfilID").ToString) > 0
    End Function

    Private Sub txtContrasena_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContrasena.KeyUp
        If e.KeyCode = Keys.Enter Then saveButton.PerformClick()
    End Sub

End Class
End Namespace
