' A page of metro tiles that hands one command to every item in its panel and shows a hovered
' tile's Tag text as a description. At load, on screens other than 96 DPI, it narrows the panel
' and lowers by 2 the two-digit number in each tile's text. Whenever the page's visibility
' changes, tiles that have a symbol get a fixed image indent.
Imports DevComponents.DotNetBar

Partial Public Class Page3

    Private _RunSampleCommand As Command
    Public Property RunSampleCommand() As Command
        Get
            Return _RunSampleCommand
        End Get
        Set(ByVal Value As Command)
            ' Setting the same instance again skips the change handler.
            If Value Is _RunSampleCommand Then
                Return
            End If
            Dim oldCommand As Command = _RunSampleCommand
            _RunSampleCommand = Value
            OnRunSampleCommandChanged(oldCommand, Value)
        End Set
    End Property

    Protected Overridable Sub OnRunSampleCommandChanged(ByVal oldValue As Command, ByVal newValue As Command)
        ' The new command is pushed onto every item, so all tiles share one command.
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

    Private Sub TileNewNom_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileNewNom.MouseHover, TileRegimenEmp.MouseHover, TilePercepciones.MouseHover, TilePuestos.MouseHover, TileDeducciones.MouseHover, TileOtrospagos.MouseHover, TilePeriodicidad.MouseHover, TileIncapacidades.MouseHover, TileEmployee.MouseHover, TileDepartamentos.MouseHover, TileTipoJornadas.MouseHover
        Try
            Dim tile As Metro.MetroTileItem = DirectCast(sender, Metro.MetroTileItem)
            If tile.Tag Is Nothing Then Exit Sub 'Si no hay descripcion No hacer nada
            ' The description label is looked up by name three parents up; any failure here is
            ' swallowed.
            Me.Parent.Parent.Parent.Controls("lblDescripcion").Text = tile.Tag.ToString
        Catch
        End Try
    End Sub

    Private Sub Page3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dpiX As Single
        Using g As Graphics = CreateGraphics()
            dpiX = g.DpiX
        End Using
        If Not dpiX = 96 Then
            Try
                ' The panel is made 100 pixels narrower than the container.
                ItemPanel1.Size = New Size(ItemContainer1.Size.Width - 100, ItemContainer1.Size.Height)
                Dim fTIem As String
                For Each Vp As Metro.MetroTileItem In ItemContainer1.SubItems()
                    ' Reads the two characters after the first `="` in the text. For example, "14"
                    ' becomes "+12", "02" becomes "0" and "01" becomes "-1". Text that isn't
                    ' numeric throws, and the empty Catch then ends the loop for the remaining
                    ' tiles.
                    fTIem = Vp.Text.Substring(Vp.Text.IndexOf("=""") + 2, 2)
                    Dim cantidad As Integer = CInt(fTIem)
                    If (cantidad - 2) > 0 Then
                        fTIem = "+" + (cantidad - 2).ToString
                    Else
                        fTIem = (cantidad - 2).ToString
                    End If
                    Vp.Text = Vp.Text.Replace(Vp.Text.Substring(Vp.Text.IndexOf("=""") + 2, 2), fTIem.ToString)
                Next
            Catch
            End Try
        End If
    End Sub

    Private Sub Page3_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        Try
            For Each item As Metro.MetroTileItem In ItemContainer1.SubItems()
                ' Only tiles that have a symbol get the 2,2 indent.
                If Not item.Symbol Is Nothing Then
                    item.ImageIndent = New System.Drawing.Point(2, 2)
                End If
            Next

        Catch
        End Try
    End Sub

End Class
