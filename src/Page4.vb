' Page4 manages a panel of Metro tiles. Assigning RunSampleCommand pushes the command onto every
' item in ItemPanel1. Hovering a tile copies its Tag into a description label owned by an ancestor
' control. Loading on a display that is not 96 DPI lowers a two-digit number embedded in each
' tile's text by 2. Each visibility change gives symbol tiles a 2,2 image indent.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro

Public Class Page4

    Private _RunSampleCommand As DevComponents.DotNetBar.Command
    Public Property RunSampleCommand() As DevComponents.DotNetBar.Command
        Get
            Return Me._RunSampleCommand
        End Get
        Set(ByVal value As DevComponents.DotNetBar.Command)
            ' The reference check stops a repeated assignment from re-running the change handler
            ' and re-propagating the command.
            If Me._RunSampleCommand Is value Then Return
            Dim oldValue As DevComponents.DotNetBar.Command = Me._RunSampleCommand
            Me._RunSampleCommand = value
            Me.OnRunSampleCommandChanged(oldValue, value)
        End Set
    End Property

    Protected Overridable Sub OnRunSampleCommandChanged(ByVal oldValue As DevComponents.DotNetBar.Command, ByVal newValue As DevComponents.DotNetBar.Command)
        For Each item As DevComponents.DotNetBar.BaseItem In Me.ItemPanel1.Items
            item.Command = newValue
        Next
    End Sub
    Public Overrides Property [Text]() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    Private Sub TileScript_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        TileScript.MouseHover, TileChangeUser.MouseHover, TileImportBD.MouseHover, _
        TileManageUsers.MouseHover, TilePermissions.MouseHover, TilePrinter.MouseHover, _
        TileProfiles.MouseHover, TileSales.MouseHover
        Try
            Dim t As MetroTileItem = DirectCast(sender, MetroTileItem)
            If t.Tag IsNot Nothing Then
                ' The label is found by name three parents up. A missing ancestor or label throws,
                ' and the empty Catch swallows it, so the text simply stays as it was.
                Me.Parent.Parent.Parent.Controls("lblDescripcion").Text = t.Tag.ToString()
            End If
        Catch
        End Try
    End Sub
    Private Sub Page4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dpiX As Single
        Using g As System.Drawing.Graphics = Me.CreateGraphics()
            dpiX = g.DpiX
        End Using
        If dpiX <> 96 Then
            Try
                For Each Tile As DevComponents.DotNetBar.Metro.MetroTileItem In ItemContainer1.SubItems
                    ' The two characters right after the first =" are parsed as a number. Any
                    ' failure jumps to the Catch and leaves the remaining tiles unchanged.
                    Dim numero As String = Tile.Text.Substring(Tile.Text.IndexOf("=""") + 2, 2)
                    Dim n As Integer = CInt(numero)
                    Dim nuevo As String
                    ' For example, 12 becomes "+10", 2 becomes "0" and 1 becomes "-1"; only
                    ' results above zero get an explicit plus sign.
                    If n - 2 > 0 Then
                        nuevo = "+" & (n - 2).ToString()
                    Else
                        nuevo = (n - 2).ToString()
                    End If
                    Tile.Text = Tile.Text.Replace(Tile.Text.Substring(Tile.Text.IndexOf("=""") + 2, 2), nuevo.ToString())
                Next
            Catch
            End Try
        End If
    End Sub

    Private Sub Page4_VisibleChanged(sender As Object, e As EventArgs) Handles MyClass.VisibleChanged
        Try
            For Each Tile As DevComponents.DotNetBar.Metro.MetroTileItem In ItemContainer1.SubItems
                ' Tiles without a Symbol keep their current indent.
                If Tile.Symbol IsNot Nothing Then
                    Tile.ImageIndent = New Point(2, 2)
                End If
            Next
        Catch
        End Try
    End Sub
End Class
