' Part of a user control: declares some of its input fields, an integer ID and a Commands
' property. Assigning a different Commands object binds the save and cancel buttons to its
' enterprise commands, and assigning Nothing unbinds them.
Imports System.Windows.Forms
Imports ContabilidadElectronica
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports MetroBill

Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Public WithEvents txtNoExtSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txtCPSuc As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents cbxLocalidadSuc As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents btnSincronizar As DevComponents.DotNetBar.ButtonX

    Public Property empresaID() As Integer

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' This compares references, so assigning the same object again skips OnCommandsChanged
            ' and leaves the button bindings as they are.
            If Not value Is _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                ' The field is already updated here, so an override that reads Commands sees the
                ' new value.
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            saveButton.Command = newValue.EnterpriseCommands.Save
            cancelButton.Command = newValue.EnterpriseCommands.Cancel
        Else
            ' With no commands object, both buttons are cleared instead of staying bound to the
            ' old object's commands.
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub

End Class
End Namespace
