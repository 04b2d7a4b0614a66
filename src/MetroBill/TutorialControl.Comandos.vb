' A slide-in setup wizard that shows logo images and runs save or close commands taken from an
' assigned MetroBillCommands object. Assigning Commands stores its wizard Save and Cancel
' commands, which the Finish and Cancel buttons later run. Cancel asks for confirmation first, and
' Finish saves only once the license-terms box is checked.
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports System.Security.Cryptography
Imports RVCFDI.PAC

Namespace MetroBill
Partial Public Class TutorialControl
    Inherits DevComponents.DotNetBar.Controls.SlidePanel

    Dim colorInvalido As Color = Color.LightSalmon
    Dim colorValido As Color = Color.LightGreen
    Dim colorEditable As Color = Color.LightBlue
    Dim strMensVersionGratuita As String = "No disponible en vesión gratuita"
    Dim estaLlenando As Boolean = False
    Dim strRFC As String = ""
    Dim strUsuario As String = ""
    Dim strContrasena As String = ""
    Dim manifiestoConfirmado As Boolean = False
    Dim manifiestoEnviado As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' If either image is missing or unreadable, the exception is swallowed so the wizard still
        ' opens, just without a logo; the relative paths resolve against the current working
        ' directory.
        Try
            Dim logo As Image = Image.FromFile("imagenes\Logo.png")
            pageBienvenida.Style.BackgroundImage = logo
            Dim logoHeader As Image = Image.FromFile("imagenes\LogoHeader.png")
            Wizard1.HeaderImage = logoHeader
        Catch ex As Exception
        End Try
    End Sub

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Reassigning the same instance returns early, so OnCommandsChanged runs only on a
            ' real change.
            If value Is _Commands Then
                Exit Property
            End If

            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        ' Setting Commands to Nothing clears both commands, which turns off the Cancel and Finish
        ' actions below.
        If newValue IsNot Nothing Then
            saveCommand = newValue.WizardCommands.Save
            closeCommand = newValue.WizardCommands.Cancel
        Else
            saveCommand = Nothing
            closeCommand = Nothing
        End If

    End Sub

    Private Sub Wizard1_CancelButtonClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.CancelButtonClick
        ' Without a close command, Cancel does nothing and shows no prompt.
        If closeCommand IsNot Nothing Then
            Dim result As DialogResult = MessageBoxes.Show("¿Desea cerrar la configuración inicial?", "Confirme acción", MessageBoxButtons.YesNo)
            If result = Windows.Forms.DialogResult.Yes Then
                closeCommand.Execute()
            End If

        End If
    End Sub

    Private Sub Wizard1_FinishButtonClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.FinishButtonClick
        ' Finish events that arrive while the control is hidden are ignored.
        If Not Me.Visible Then Return
        If chbTerminos.Checked Then
            saveCommand.Execute()
        Else

            MessageBoxes.Show("Debe aceptar los términos de licencia para poder terminar", "Se requiere confirmación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Returns the user to the terms page and leaves without saving.
            Me.pageTerminos.Show()
            Wizard1.SelectedPage = Me.pageTerminos
            Return
        End If

    End Sub
    Public Property codigoSucursal As Integer
        Get
            Return _codigoSucursal
        End Get
        Set(value As Integer)
            _codigoSucursal = value
        End Set
    End Property
End Class
End Namespace
