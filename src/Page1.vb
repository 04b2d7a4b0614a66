' Hosts a panel of metro tiles. Assigning RunSampleCommand pushes the command onto each ItemPanel1
' item, and hovering a tile copies its Tag into a description label three parents up. On load and
' on visibility changes, the tile text and symbol indents are adjusted, and errors in these
' handlers are swallowed.
Imports DevComponents.DotNetBar

Public Class Page1
    Inherits UserControl

    Private _RunSampleCommand As Command
    Public Property RunSampleCommand() As Command
        Get
            Return _RunSampleCommand
        End Get
        Set(ByVal value As Command)
            ' A same-reference assignment returns early, so items are reassigned only on a real
            ' change.
            If value Is _RunSampleCommand Then Return
            Dim oldValue As Command = _RunSampleCommand
            _RunSampleCommand = value
            OnRunSampleCommandChanged(oldValue, value)
        End Set
    End Property

    Protected Overridable Sub OnRunSampleCommandChanged(ByVal oldValue As Command, ByVal newValue As Command)
        ' Overwrites the command of every ItemPanel1 item, setting it to Nothing when the property
        ' is cleared.
        For Each item As BaseItem In ItemPanel1.Items
            item.Command = newValue
        Next
    End Sub

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property
    Private Sub TileNewInvoice_MouseHover(sender As Object, e As EventArgs) Handles _
        TileNewProduct.MouseHover, _
        TileNewSupplier.MouseHover, _
        TileNewInvoice.MouseHover, _
        TileNewClient.MouseHover, _
        TileLicense.MouseHover, _
        TileNewInvoice33.MouseHover, _
        TileConstructors.MouseHover, _
        TileCorte.MouseHover, _
        TileCartaPorte.MouseHover

        Try
            Dim tile As Metro.MetroTileItem = CType(sender, Metro.MetroTileItem)
            If tile.Tag IsNot Nothing Then
                ' If that ancestor has no lblDescripcion, the lookup yields Nothing and the
                ' exception is caught, so the hover does nothing.
                Me.Parent.Parent.Parent.Controls("lblDescripcion").Text = tile.Tag.ToString
            End If
        Catch

        End Try
    End Sub
    Private Sub Page1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dpiX As Single
        Using g As Graphics = Me.CreateGraphics()
            dpiX = g.DpiX
        End Using
        If dpiX <> 96 Then
            Try
                For Each item As Metro.MetroTileItem In (ItemContainer1.SubItems)
                    ' Reads the two characters after the first =" as a number, so +8 becomes +6
                    ' and 10 becomes +8; a tile without the marker throws, and the catch ends the
                    ' loop for the remaining tiles.
                    Dim val As Integer = CInt(item.Text.Substring((item.Text.IndexOf("=""") + 2), 2))
                    Dim strReplace As String
                    If val - 2 > 0 Then
                        strReplace = "+" & (val - 2).ToString
                    Else
                        strReplace = (val - 2).ToString
                    End If
                    ' Replace changes every occurrence of those two characters in the text.
                    item.Text = item.Text.Replace(item.Text.Substring((item.Text.IndexOf("=""") + 2), 2), strReplace.ToString)
                Next
            Catch

            End Try
        End If
    End Sub

    Private Sub Page1_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Try
            For Each item As Metro.MetroTileItem In (ItemContainer1.SubItems)
                ' Only tiles showing a symbol get the 2,2 image indent.
                If Not item.Symbol Is Nothing Then
                    item.ImageIndent = New Point(2, 2)
                End If
            Next
        Catch

        End Try
    End Sub
End Class
