' Sets up a page of metro tiles with a shared command, hover descriptions and DPI-dependent text
' sizing. Assigning RunSampleCommand pushes the command onto every item of ItemPanel1. Hovering a
' tile copies its Tag text into a label found by name three parents up. On load at a non-96 DPI,
' each tile's markup size is lowered by 2, and every visibility change sets symbol tiles' image
' indent to 2,2.
Imports DevComponents.DotNetBar.Metro

Public Class Page5
    Public Property RunSampleCommand() As DevComponents.DotNetBar.Command
        Get
            Return _RunSampleCommand
        End Get
        Set(ByVal value As DevComponents.DotNetBar.Command)
            ' The comparison is by reference, so assigning the same command again does not re-run
            ' the propagation.
            If value Is _RunSampleCommand = False Then
                Dim oldValue As DevComponents.DotNetBar.Command = _RunSampleCommand
                _RunSampleCommand = value
                OnRunSampleCommandChanged(oldValue, value)
            End If
        End Set
    End Property
    Private _RunSampleCommand As DevComponents.DotNetBar.Command
    Protected Overridable Sub OnRunSampleCommandChanged(ByVal oldValue As DevComponents.DotNetBar.Command, ByVal newValue As DevComponents.DotNetBar.Command)
        'The RunSampleCommand has been Changed hence propagate it to items that need to be linked
        Dim item As DevComponents.DotNetBar.BaseItem
        For Each item In ItemPanel1.Items
            item.Command = newValue
        Next
    End Sub

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
        End Set
    End Property
    Private Sub TileInicialSettings_MouseHover(sender As Object, e As EventArgs) Handles TileManual.MouseHover, TileVideo.MouseHover, TileInicialSettings.MouseHover
        Try
            Dim metroTile As MetroTileItem = DirectCast(sender, MetroTileItem)
            If metroTile.Tag IsNot Nothing Then
                ' A missing parent, a missing label or a sender that is not a tile raises here,
                ' and the empty Catch silently ignores it.
                Me.Parent.Parent.Parent.Controls.Item("lblDescripcion").Text = metroTile.Tag.ToString
            End If
        Catch
        End Try
    End Sub

    Private Sub Page5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dpiX As Single
        Using g As System.Drawing.Graphics = Me.CreateGraphics()
            dpiX = g.DpiX
        End Using
        ' At exactly 96 DPI the tile markup is left as designed.
        If dpiX <> 96.0F Then
            ' If CInt cannot parse the two characters, the empty Catch ends the loop and the
            ' remaining tiles keep their sizes.
            Try
                For Each mtile As MetroTileItem In Me.ItemContainer1.SubItems
                    ' This takes the two characters after the first =", so for size="+4" Size is
                    ' "+4" and NewSize becomes "+2", while "+2" becomes "0".
                    Dim Size As String = mtile.Text.Substring(mtile.Text.IndexOf("=""") + 2, 2)
                    Dim NewSize As String
                    If CInt(Size) - 2 > 0 Then
                        NewSize = "+" + (CInt(Size) - 2).ToString
                    Else
                        NewSize = (CInt(Size) - 2).ToString
                    End If
                    ' Replace swaps every occurrence of those two characters in the text, not only
                    ' the one after the quote.
                    mtile.Text = mtile.Text.Replace(mtile.Text.Substring(mtile.Text.IndexOf("=""") + 2, 2), NewSize.ToString)
                    If Not mtile.Symbol Is Nothing Then
                        mtile.ImageIndent = New Point(0, 0)
                    End If
                Next
            Catch

            End Try

        End If

    End Sub

    Private Sub Page5_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Try
            ' This runs on both showing and hiding, so symbol tiles get an indent of 2,2 each
            ' time.
            For Each chartTile As MetroTileItem In Me.ItemContainer1.SubItems
                If Not chartTile.Symbol Is Nothing Then
                    chartTile.ImageIndent = New System.Drawing.Point(2, 2)
                End If
            Next
        Catch
        End Try
    End Sub

    Private Sub TileInicialSettings_Click(sender As Object, e As EventArgs) Handles TileInicialSettings.Click

    End Sub
End Class
