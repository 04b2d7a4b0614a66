' A user control that runs a typed SQL statement against the configured database once the password
' box matches a fixed text, and binds its back button to a cancel command. Clicking the run
' button, or pressing Enter in the control or the password box, starts the run; assigning a
' different Commands set moves its cancel command onto the button.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class ScriptControl
    Dim _Commands As MetroBillCommands

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' A reference comparison, so reassigning the same instance skips OnCommandsChanged.
            If value IsNot _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' Clearing Commands also detaches the button's command.
        If Not newValue Is Nothing Then
            Me.getBackButton.Command = newValue.ScriptCommands.Cancel
        Else
            Me.getBackButton.Command = Nothing
        End If
    End Sub

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

    End Sub

    Private Function Ejecutar() As Boolean Handles btnEjecutar.Click
        If txtContrasena.Text = "<CONTRASENA_SCRIPT>" Then
            Dim con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            con.ejecuta_sentencia(txtQuery.Text)
            ' A row count of -1 is the connector's error signal; otherwise it is the number of
            ' affected rows, such as 3 for an update touching three records.
            If con.numero_de_renglones = -1 Then
                MessageBoxes.Show("Hubo un error al ejecutar la sentencia" & vbNewLine &
                                  "Contacte a soporte tecnico" & vbNewLine &
                                  con.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBoxes.Show("Se ejecutó la sentencia con éxito" & vbNewLine &
                                  "Se modificó(aron) " & con.numero_de_renglones & " registro(s)", "Éxito",
                                  MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Ejecutar = False
            con.Dispose()
            GC.Collect()
        End If
    End Function

    Private Sub ScriptControl_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress, txtContrasena.KeyPress
        ' Character 13 is a carriage return, meaning Enter.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            Ejecutar()
            Exit Sub
        End If
    End Sub
End Class
End Namespace
