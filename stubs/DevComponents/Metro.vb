' Stand-in for the commercial DevComponents DotNetBar library, written from the program's callers.
' Namespace DevComponents.DotNetBar.Metro: metro forms (with the modal panel the main window uses), the
' tabbed shell, tiles, status bar and toolbar, and the colour themes.
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Namespace DevComponents.DotNetBar.Metro

    Public Class Thickness
        Public Property Left As Double
        Public Property Right As Double
        Public Property Top As Double
        Public Property Bottom As Double
        Public Sub New(ByVal left As Double, ByVal top As Double, ByVal right As Double, ByVal bottom As Double)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
        Public ReadOnly Property Horizontal As Double
            Get
                Return Left + Right
            End Get
        End Property
        Public ReadOnly Property Vertical As Double
            Get
                Return Top + Bottom
            End Get
        End Property
    End Class

    Public Class MetroForm
        Inherits Form
        Public Property TitleText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = BaseItem.PlainText(value)
            End Set
        End Property
        Public Function GetBorderThickness() As Thickness
            Dim bx As Double = (Width - ClientSize.Width) / 2.0
            Return New Thickness(bx, Height - ClientSize.Height - bx, bx, bx)
        End Function
    End Class

    ''' <summary>Main window; ShowModalPanel lays a control over the whole client area until CloseModalPanel.</summary>
    Public Class MetroAppForm
        Inherits MetroForm
        Private ReadOnly _Modal As New List(Of Control)
        Public Property SystemMenuClose As String
        Public Property SystemMenuMaximize As String
        Public Property SystemMenuMinimize As String
        Public Property SystemMenuMove As String
        Public Property SystemMenuRestore As String
        Public Property SystemMenuSize As String
        Public Sub ShowModalPanel(ByVal panel As Control)
            ShowModalPanel(panel, eSlideSide.Left)
        End Sub
        ''' <summary>
        ''' The slideSide argument is ignored in this stub, which docks the panel over the whole
        ''' client area at once; DotNetBar's MetroAppForm slides the modal panel in from that side.
        ''' </summary>
        Public Sub ShowModalPanel(ByVal panel As Control, ByVal slideSide As eSlideSide)
            If panel Is Nothing Then Return
            _Modal.Remove(panel)
            _Modal.Add(panel)
            panel.Dock = DockStyle.Fill
            If panel.Parent IsNot Me Then Controls.Add(panel)
            panel.Visible = True
            panel.BringToFront()
            panel.Focus()
        End Sub
        Public Sub CloseModalPanel(ByVal panel As Control)
            CloseModalPanel(panel, eSlideSide.Left)
        End Sub
        ''' <summary>
        ''' The slideSide argument is ignored here too, and the panel is simply taken off the form;
        ''' DotNetBar slides it out toward that side before removing it.
        ''' </summary>
        Public Sub CloseModalPanel(ByVal panel As Control, ByVal slideSide As eSlideSide)
            If panel Is Nothing Then Return
            _Modal.Remove(panel)
            If panel.Parent Is Me Then Controls.Remove(panel)
        End Sub
        Public ReadOnly Property IsModalPanelDisplayed As Boolean
            Get
                Return _Modal.Count > 0
            End Get
        End Property
    End Class

    Public Class MetroTabPanel
        Inherits Panel
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class

    Public Class MetroTabItem
        Inherits BaseItem
        Friend Owner As MetroShell
        Private _Panel As MetroTabPanel
        Public Property Panel As MetroTabPanel
            Get
                Return _Panel
            End Get
            Set(ByVal value As MetroTabPanel)
                _Panel = value
                If Owner IsNot Nothing Then Owner.ShowPanels()
            End Set
        End Property
        Public Property KeyTips As String
        Public Sub [Select]()
            Checked = True
        End Sub
        Protected Overrides Sub OnCheckedChanged()
            If Checked AndAlso Owner IsNot Nothing Then Owner.SelectTab(Me)
            MyBase.OnCheckedChanged()
        End Sub
        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If Owner IsNot Nothing Then Owner.RefreshStrip()
        End Sub
    End Class

    Public Class MetroTabStrip
        Friend Owner As MetroShell
        Public Function GetCaptionHeight() As Integer
            Return If(Owner Is Nothing, 0, Owner.StripHeight)
        End Function
    End Class

    ''' <summary>Tabbed shell of the main window: a strip with the quick items, the tabs and the
    ''' settings/help buttons over the panel of the checked tab.</summary>
    Public Class MetroShell
        Inherits Control
        Private WithEvents _Items As New SubItemsCollection
        Private WithEvents _Quick As New SubItemsCollection
        Private _Selected As MetroTabItem
        Private ReadOnly _Strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .WrapContents = True}
        Private ReadOnly _Settings As New Button With {.AutoSize = True, .FlatStyle = FlatStyle.Flat}
        Private ReadOnly _Help As New Button With {.AutoSize = True, .FlatStyle = FlatStyle.Flat}
        Private _SettingsVisible As Boolean = True
        Public Event SettingsButtonClick As EventHandler
        Public Event HelpButtonClick As EventHandler
        Public Event SelectedTabChanged As EventHandler
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            MetroTabStrip = New MetroTabStrip With {.Owner = Me}
            Controls.Add(_Strip)
            AddHandler _Settings.Click, Sub(s, e) RaiseEvent SettingsButtonClick(Me, EventArgs.Empty)
            AddHandler _Help.Click, Sub(s, e) RaiseEvent HelpButtonClick(Me, EventArgs.Empty)
        End Sub
        Public ReadOnly Property MetroTabStrip As MetroTabStrip
        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return _Items
            End Get
        End Property
        Public ReadOnly Property QuickToolbarItems As SubItemsCollection
            Get
                Return _Quick
            End Get
        End Property
        Public ReadOnly Property SystemText As New SystemText
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property CanCustomize As Boolean
        Public Property CaptionVisible As Boolean
        Public Property KeyTipsFont As Font
        Public Property TabStripFont As Font
        Public Property HelpButtonVisible As Boolean = True
        Public Property HelpButtonText As String
            Get
                Return _Help.Text
            End Get
            Set(ByVal value As String)
                _Help.Text = value
            End Set
        End Property
        Public Property SettingsButtonText As String
            Get
                Return _Settings.Text
            End Get
            Set(ByVal value As String)
                _Settings.Text = value
            End Set
        End Property
        Public Property SettingsButtonVisible As Boolean
            Get
                Return _SettingsVisible
            End Get
            Set(ByVal value As Boolean)
                _SettingsVisible = value
                RefreshStrip()
            End Set
        End Property
        Public ReadOnly Property SelectedTab As MetroTabItem
            Get
                Return _Selected
            End Get
        End Property
        Friend ReadOnly Property StripHeight As Integer
            Get
                Return _Strip.Height
            End Get
        End Property
        Friend Sub SelectTab(ByVal tab As MetroTabItem)
            If tab Is _Selected Then Return
            Dim old As MetroTabItem = _Selected
            _Selected = tab
            If old IsNot Nothing Then old.Checked = False
            ShowPanels()
            RefreshStrip()
            RaiseEvent SelectedTabChanged(Me, EventArgs.Empty)
        End Sub
        Private Sub _Items_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Items.Changed, _Quick.Changed
            For Each i As BaseItem In _Items
                If TypeOf i Is MetroTabItem Then DirectCast(i, MetroTabItem).Owner = Me
            Next
            If _Selected Is Nothing Then
                For Each i As BaseItem In _Items
                    Dim t As MetroTabItem = TryCast(i, MetroTabItem)
                    If t IsNot Nothing AndAlso t.Checked Then _Selected = t
                Next
            End If
            ShowPanels()
            RefreshStrip()
        End Sub
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is MetroTabPanel Then
                e.Control.Dock = DockStyle.Fill
                ShowPanels()
            End If
        End Sub
        Friend Sub ShowPanels()
            For Each i As BaseItem In _Items
                Dim t As MetroTabItem = TryCast(i, MetroTabItem)
                If t Is Nothing OrElse t.Panel Is Nothing Then Continue For
                t.Panel.Visible = t Is _Selected
                If t Is _Selected Then t.Panel.BringToFront()
            Next
        End Sub
        Friend Sub RefreshStrip()
            _Strip.SuspendLayout()
            _Strip.Controls.Clear()
            For Each i As BaseItem In _Quick
                Dim v As Control = i.GetView()
                If v IsNot Nothing Then _Strip.Controls.Add(v)
            Next
            For Each i As BaseItem In _Items
                Dim t As MetroTabItem = TryCast(i, MetroTabItem)
                If t Is Nothing Then
                    Dim v As Control = i.GetView()
                    If v IsNot Nothing Then _Strip.Controls.Add(v)
                    Continue For
                End If
                Dim b As New Button With {.Text = BaseItem.PlainText(t.Text), .AutoSize = True, .FlatStyle = FlatStyle.Flat,
                                          .Enabled = t.Enabled, .Visible = t.Visible, .Name = "tab_" & t.Name}
                If t Is _Selected Then b.BackColor = SystemColors.Highlight : b.ForeColor = SystemColors.HighlightText
                AddHandler b.Click, Sub(s, e)
                                        t.Checked = True
                                        t.RaiseClick(eEventSource.Mouse)
                                    End Sub
                _Strip.Controls.Add(b)
            Next
            _Settings.Visible = _SettingsVisible
            _Help.Visible = HelpButtonVisible
            _Strip.Controls.Add(_Settings)
            _Strip.Controls.Add(_Help)
            _Strip.ResumeLayout()
        End Sub
    End Class

    ''' <summary>A tile: a coloured button that clicks its item (and runs its Command).</summary>
    Public Class MetroTileItem
        Inherits BaseItem
        Public ReadOnly Property TileStyle As New ElementStyle
        Public Property SymbolColor As Color
        Public Property Symbol As String
        Public Property SymbolSize As Single
        Public Property NotificationMarkOffset As Point
        Public Property ImageIndent As Point
        Private _TitleText As String = ""
        Private _TileColor As eMetroTileColor
        Private _TileSize As New Size(134, 90)
        Public Property TitleText As String
            Get
                Return _TitleText
            End Get
            Set(ByVal value As String)
                _TitleText = value
                UpdateView()
            End Set
        End Property
        Public Property TileColor As eMetroTileColor
            Get
                Return _TileColor
            End Get
            Set(ByVal value As eMetroTileColor)
                _TileColor = value
                UpdateView()
            End Set
        End Property
        Public Property TileSize As Size
            Get
                Return _TileSize
            End Get
            Set(ByVal value As Size)
                _TileSize = value
                UpdateView()
            End Set
        End Property
        ''' <summary>
        ''' This stub only stores the interval and has no frames to rotate; in DotNetBar the tile
        ''' cycles through its frames at this interval.
        ''' </summary>
        Public Property AutoRotateFramesInterval As Integer
        Public Property Size As Size
            Get
                Return TileSize
            End Get
            Set(ByVal value As Size)
                TileSize = value
            End Set
        End Property
        Public Overrides Function Copy() As BaseItem
            Dim c As MetroTileItem = DirectCast(MyBase.Copy(), MetroTileItem)
            c.TitleText = TitleText : c.TileColor = TileColor : c.TileSize = TileSize : c.Symbol = Symbol
            c.SymbolColor = SymbolColor : c.TileStyle.BackColor = TileStyle.BackColor
            Return c
        End Function
        Private Shared Function TileBackColor(ByVal c As eMetroTileColor) As Color
            Select Case c
                Case eMetroTileColor.Purple, eMetroTileColor.Violet : Return Color.FromArgb(124, 65, 153)
                Case eMetroTileColor.Orange, eMetroTileColor.ColorOrangeRed, eMetroTileColor.LightOrange, eMetroTileColor.ColorAmber : Return Color.FromArgb(210, 71, 38)
                Case eMetroTileColor.Green, eMetroTileColor.ColorGreenDark, eMetroTileColor.ColorSeaGreen : Return Color.FromArgb(0, 138, 0)
                Case eMetroTileColor.Lime, eMetroTileColor.LimeGreen : Return Color.FromArgb(96, 169, 23)
                Case eMetroTileColor.Red, eMetroTileColor.DarkRed, eMetroTileColor.ColorRed, eMetroTileColor.ColorMaroon : Return Color.FromArgb(162, 0, 37)
                Case eMetroTileColor.Teal : Return Color.FromArgb(0, 171, 169)
                Case eMetroTileColor.Pink, eMetroTileColor.ColorMagneta : Return Color.FromArgb(216, 0, 115)
                Case eMetroTileColor.Gray : Return Color.FromArgb(100, 118, 135)
                Case eMetroTileColor.Yellow, eMetroTileColor.ColorGold : Return Color.FromArgb(227, 162, 26)
                Case eMetroTileColor.Brown, eMetroTileColor.ColorBurntSienna : Return Color.FromArgb(130, 90, 44)
                Case Else : Return Color.FromArgb(27, 161, 226)
            End Select
        End Function
        Protected Overrides Function CreateView() As Control
            Dim b As Button = MakeButton()
            b.AutoSize = False
            b.Margin = New System.Windows.Forms.Padding(3)
            b.FlatAppearance.BorderSize = 0
            b.ForeColor = Color.White
            b.TextAlign = ContentAlignment.BottomLeft
            b.ImageAlign = ContentAlignment.MiddleCenter
            b.TextImageRelation = TextImageRelation.ImageAboveText
            Return b
        End Function
        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If View Is Nothing Then Return
            View.Size = TileSize
            View.BackColor = If(TileStyle.BackColor.IsEmpty, TileBackColor(TileColor), TileStyle.BackColor)
            Dim t As String = PlainText(Text).Trim()
            View.Text = If(t = "", PlainText(TitleText).Trim(), t)
            If Tag IsNot Nothing Then Tip.SetToolTip(View, Tag.ToString())
        End Sub
    End Class

    ''' <summary>Its items in a row from the left; a control the designer puts on the bar (the folio bar)
    ''' keeps its own place and anchors over the row.</summary>
    Public Class MetroStatusBar
        Inherits ItemHostControl
        Private Shared ReadOnly Sitio As Layout.LayoutEngine = New Panel().LayoutEngine
        Private ReadOnly _Row As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .BackColor = Color.Transparent}
        Public Sub New()
            Controls.Add(_Row)
        End Sub
        Public Overrides ReadOnly Property LayoutEngine As Layout.LayoutEngine
            Get
                Return Sitio
            End Get
        End Property
        Protected Overrides ReadOnly Property ItemRow As Control
            Get
                Return _Row
            End Get
        End Property
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _Row.SendToBack()
        End Sub
    End Class

    ''' <summary>
    ''' Its items in a row from the button at its start, kept within its parent; that button expands it
    ''' (Expanded) to show every item and the ExtraItems in rows, growing in its ExpandDirection (up unless
    ''' Bottom), and folds it back to its own size.
    ''' </summary>
    Public Class MetroToolbar
        Inherits ItemHostControl
        Private WithEvents _Extra As New SubItemsCollection
        Private WithEvents _Expand As New Button With {.Text = "...", .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .FlatStyle = FlatStyle.Flat}
        Private _Expanded As Boolean
        Private _Plegada As Rectangle
        Public ReadOnly Property ExtraItems As SubItemsCollection
            Get
                Return _Extra
            End Get
        End Property
        Public Property ExpandDirection As eExpandDirection
        Public Property Expanded As Boolean
            Get
                Return _Expanded
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not _Expanded Then _Plegada = Bounds
                _Expanded = value
                If Not value AndAlso Not _Plegada.IsEmpty Then Bounds = _Plegada
                RecalcLayout()
            End Set
        End Property
        Private Sub _Extra_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Extra.Changed
            RecalcLayout()
        End Sub
        Private Sub _Expand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _Expand.Click
            Expanded = Not Expanded
        End Sub
        Public Overrides Sub RecalcLayout()
            MyBase.RecalcLayout()
            If _Extra Is Nothing Then Return
            Controls.Add(_Expand) : Controls.SetChildIndex(_Expand, 0)
            For Each i As BaseItem In _Extra
                Dim v As Control = i.GetView()
                If v IsNot Nothing AndAlso _Expanded Then Controls.Add(v)
            Next
            Acomodar()
        End Sub
        ' The designer sets the items' texts after adding them; the parent may be resized, and bring other
        ' controls (a widened bubble bar) in front of it.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Acomodar()
        End Sub
        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then AddHandler Parent.Layout, Sub(s, a) Acomodar()
            Acomodar()
        End Sub
        ''' <summary>Expanded, as wide as its items (or its parent) and as high as their rows.</summary>
        Private Sub Acomodar()
            If Parent Is Nothing OrElse _Extra Is Nothing Then Return
            Dim w As Integer = Width, h As Integer = Height
            If _Expanded Then
                w = Math.Min(Controls.Cast(Of Control)().Sum(Function(v) v.Width + v.Margin.Horizontal) + Padding.Horizontal, Parent.ClientSize.Width)
                h = Controls.Cast(Of Control)().Max(Function(v) v.Bottom + v.Margin.Bottom) + Padding.Bottom
            End If
            Dim y As Integer = If(ExpandDirection = eExpandDirection.Bottom, Math.Min(Top, Parent.ClientSize.Height - h), Math.Min(Bottom, Parent.ClientSize.Height) - h)
            Colocar(New Rectangle(Math.Max(0, Math.Min(Left, Parent.ClientSize.Width - w)), Math.Max(0, y), w, h))
        End Sub
        ''' <summary>Places it in front of the controls it covers.</summary>
        Private Sub Colocar(ByVal sitio As Rectangle)
            If sitio <> Bounds Then Bounds = sitio
            If Parent.Controls.GetChildIndex(Me) > 0 Then BringToFront()
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables
    ''' <summary>A colour theme: canvas and base colour with its name.</summary>
    Public Class MetroColorGeneratorParameters
        Public Property CanvasColor As Color
        Public Property BaseColor As Color
        Public Property ThemeName As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal canvasColor As Color, ByVal baseColor As Color)
            Me.CanvasColor = canvasColor : Me.BaseColor = baseColor
        End Sub
        Public Sub New(ByVal canvasColor As Color, ByVal baseColor As Color, ByVal themeName As String)
            Me.New(canvasColor, baseColor)
            Me.ThemeName = themeName
        End Sub
        Private Shared Function Tema(ByVal name As String, ByVal canvas As Color, ByVal base As Color) As MetroColorGeneratorParameters
            Return New MetroColorGeneratorParameters(canvas, base, name)
        End Function
        Public Shared ReadOnly Property [Default] As MetroColorGeneratorParameters
            Get
                Return Tema("Default", Color.White, Color.FromArgb(43, 87, 154))
            End Get
        End Property
        Public Shared ReadOnly Property Orange As MetroColorGeneratorParameters
            Get
                Return Tema("Orange", Color.White, Color.FromArgb(232, 102, 44))
            End Get
        End Property
        Public Shared ReadOnly Property Red As MetroColorGeneratorParameters
            Get
                Return Tema("Red", Color.White, Color.FromArgb(190, 30, 45))
            End Get
        End Property
        Public Shared ReadOnly Property Green As MetroColorGeneratorParameters
            Get
                Return Tema("Green", Color.White, Color.FromArgb(33, 115, 70))
            End Get
        End Property
        Public Shared ReadOnly Property Blue As MetroColorGeneratorParameters
            Get
                Return Tema("Blue", Color.White, Color.FromArgb(0, 114, 198))
            End Get
        End Property
        Public Shared ReadOnly Property VisualStudio2012Light As MetroColorGeneratorParameters
            Get
                Return Tema("Visual Studio 2012 Light", Color.FromArgb(239, 239, 242), Color.FromArgb(0, 122, 204))
            End Get
        End Property
        Public Shared ReadOnly Property VisualStudio2012Dark As MetroColorGeneratorParameters
            Get
                Return Tema("Visual Studio 2012 Dark", Color.FromArgb(45, 45, 48), Color.FromArgb(0, 122, 204))
            End Get
        End Property
        Public Shared Function GetAllPredefinedThemes() As MetroColorGeneratorParameters()
            Return {[Default], Blue, Green, Orange, Red, VisualStudio2012Light, VisualStudio2012Dark}
        End Function
        Public Overrides Function ToString() As String
            Return ThemeName
        End Function
    End Class
End Namespace
