''' <summary>
''' A page of tiles that share one command, show a tile's description on hover, and shrink a size
''' value in the tile markup when the screen is not at 96 DPI. Setting RunSampleCommand pushes the
''' new command onto each item of ItemPanel1, but only when the reference actually changes. Hovering
''' a tile copies its Tag into a control named "lblDescripcion" three parents up. Errors in the
''' hover, load and visibility handlers are swallowed.
''' </summary>
Public Class Page2
    Private _RunSampleCommand As DevComponents.DotNetBar.Command

    Public Property RunSampleCommand() As DevComponents.DotNetBar.Command
        Get
            Return _RunSampleCommand
        End Get
        Set(ByVal value As DevComponents.DotNetBar.Command)
            ' This compares references, so assigning the same command again does not reassign it
            ' to the items.
            If Not (value Is _RunSampleCommand) Then
                Dim oldValue As DevComponents.DotNetBar.Command = _RunSampleCommand
                _RunSampleCommand = value
                Me.OnRunSampleCommandChanged(oldValue, value)
            End If
        End Set
    End Property

    Protected Overridable Sub OnRunSampleCommandChanged(ByVal oldValue As DevComponents.DotNetBar.Command, ByVal newValue As DevComponents.DotNetBar.Command)
        ' Each item gets the new command; oldValue is not used here.
        For Each item As DevComponents.DotNetBar.BaseItem In ItemPanel1.Items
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

    Private Sub TileConfigureSMTP_MouseHover(sender As Object, e As EventArgs) Handles TileConfigureSMTP.MouseHover, TileTextCFDI.MouseHover, TileTypeProduct.MouseHover,
        TileVendodores.MouseHover, TilePayConditions.MouseHover, TileMetodosDePago.MouseHover, TileImpuestosLocales.MouseHover, TileRegimes.MouseHover, TileUnidadesMedida.MouseHover
        Try
            Dim Tile As DevComponents.DotNetBar.Metro.MetroTileItem = sender
            If Tile.Tag IsNot Nothing Then
                ' If any parent link or the keyed label is missing, this throws and the empty
                ' Catch ignores it.
                Me.Parent.Parent.Parent.Controls("lblDescripcion").Text = Tile.Tag.ToString
            End If
        Catch
        End Try
    End Sub

    Private Sub Page2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DpiX As Single
        Using G As System.Drawing.Graphics = Me.CreateGraphics()
            DpiX = G.DpiX
        End Using
        ' Only the horizontal DPI is checked; at exactly 96 the tile text is left unchanged.
        If Not (DpiX = 96) Then
            ' A tile without a size value throws, and the Catch then skips only that tile.
            For Each Item As DevComponents.DotNetBar.Metro.MetroTileItem In ItemContainer1.SubItems
                Try
                    ' This reads the two characters right after the first `="`, so `size="14"`
                    ' gives "14".
                    Dim Op As String = Item.Text.Substring(Item.Text.IndexOf("=" & Chr(34)) + 2, 2)
                    Dim OpInt As Integer = CInt(Op)
                    ' This lowers the value by 2 and gives positive results an explicit plus sign:
                    ' 14 becomes "+12", 2 becomes "0", and 1 becomes "-1".
                    If (OpInt - 2 > 0) Then
                        Op = "+" & (OpInt - 2).ToString
                    Else
                        Op = (OpInt - 2).ToString
                    End If
                    ' Only the two characters of the size value are swapped.
                    Item.Text = Item.Text.Remove(Item.Text.IndexOf("=" & Chr(34)) + 2, 2).Insert(Item.Text.IndexOf("=" & Chr(34)) + 2, Op.ToString)
                Catch
                End Try
            Next
        End If
    End Sub

    Private Sub Page2_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        Try
            For Each Item As DevComponents.DotNetBar.Metro.MetroTileItem In ItemContainer1.SubItems
                ' Only tiles that have a Symbol get the (2, 2) image indent.
                If Item.Symbol IsNot Nothing Then
                    Item.ImageIndent = New Point(2, 2)
                End If
            Next
        Catch
        End Try
    End Sub
End Class
