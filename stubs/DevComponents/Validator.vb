' Stand-in for the commercial DevComponents DotNetBar library, written from the program's callers.
' Namespace DevComponents.DotNetBar.Validator: Highlighter marks the control that has the focus.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar.Validator

    ''' <summary>Gives a control a highlight colour while it has the focus.</summary>
    Public Class Highlighter
        Inherits Component
        Private ReadOnly _Controls As New HashSet(Of Control)
        Private ReadOnly _Saved As New Dictionary(Of Control, Color)
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property ContainerControl As Control
        Public Property LicenseKey As String
        Public Property CustomHighlightColors As Color()
        Public Sub SetHighlightOnFocus(ByVal ctrl As Control, ByVal value As Boolean)
            If ctrl Is Nothing Then Return
            If value AndAlso _Controls.Add(ctrl) Then
                AddHandler ctrl.Enter, AddressOf OnEnter
                AddHandler ctrl.Leave, AddressOf OnLeave
            ElseIf Not value AndAlso _Controls.Remove(ctrl) Then
                RemoveHandler ctrl.Enter, AddressOf OnEnter
                RemoveHandler ctrl.Leave, AddressOf OnLeave
            End If
        End Sub
        Private Sub OnEnter(ByVal sender As Object, ByVal e As EventArgs)
            Dim c As Control = DirectCast(sender, Control)
            If Not _Saved.ContainsKey(c) Then _Saved(c) = c.BackColor
            c.BackColor = Color.FromArgb(204, 228, 247)
        End Sub
        Private Sub OnLeave(ByVal sender As Object, ByVal e As EventArgs)
            Dim c As Control = DirectCast(sender, Control)
            Dim old As Color
            If _Saved.TryGetValue(c, old) Then
                ' The program's own colour, set in its Leave check (which runs first), stays.
                If c.BackColor = Color.FromArgb(204, 228, 247) Then c.BackColor = old
                _Saved.Remove(c)
            End If
        End Sub
    End Class
End Namespace
