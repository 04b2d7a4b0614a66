' Stand-in for the commercial DevComponents DotNetBar library, written from the program's callers.
' Namespace DevComponents.DotNetBar: styles, items (buttons, labels, tiles... shown as plain Windows Forms
' controls), commands, item hosts, tab controls, forms and the message helpers.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions

Namespace DevComponents.DotNetBar

#Region "Styles"
    ''' <summary>Look of an element. Keeps the values; only Font, BackColor and TextColor reach a control.</summary>
    Public Class ElementStyle
        Inherits Component
        Public Property Name As String
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorGradientAngle As Integer
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackgroundImage As Image
        Public Property BackgroundImageAlpha As Integer
        Public Property BackgroundImagePosition As eStyleBackgroundImage
        Public Property Border As eStyleBorderType
        Public Property BorderColor As Color
        Public Property BorderColor2 As Color
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderBottomColor As Color
        Public Property BorderTopColor As Color
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
        Public Property TextColor As Color
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property PaddingTop As Integer
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property Font As Font
    End Class

    ''' <summary>A colour given either directly or as a part of the colour scheme.</summary>
    Public Class ColorEx
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>Look of a PanelEx-like panel (Style, StyleMouseOver, StyleMouseDown).</summary>
    Public Class ItemStyle
        Public Property Alignment As StringAlignment
        Public Property GradientAngle As Integer
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColor1 As New ColorEx
        Public Property BackColor2 As New ColorEx
        Public Property BorderColor As New ColorEx
        Public Property ForeColor As New ColorEx
        Public Property BackgroundImage As Image
        Public Property Font As Font
        Public Property WordWrap As Boolean
    End Class

    Public Class SystemText
        Public Property MaximizeRibbonText As String
        Public Property MinimizeRibbonText As String
        Public Property QatAddItemText As String
        Public Property QatCustomizeMenuLabel As String
        Public Property QatCustomizeText As String
        Public Property QatDialogAddButton As String
        Public Property QatDialogCancelButton As String
        Public Property QatDialogCaption As String
        Public Property QatDialogCategoriesLabel As String
        Public Property QatDialogOkButton As String
        Public Property QatDialogPlacementCheckbox As String
        Public Property QatDialogRemoveButton As String
        Public Property QatPlaceAboveRibbonText As String
        Public Property QatPlaceBelowRibbonText As String
        Public Property QatRemoveItemText As String
    End Class

    Public Class Padding
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal all As Integer)
            Left = all : Right = all : Top = all : Bottom = all
        End Sub
        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom
        End Sub
        Public ReadOnly Property Horizontal As Integer
            Get
                Return Left + Right
            End Get
        End Property
        Public ReadOnly Property Vertical As Integer
            Get
                Return Top + Bottom
            End Get
        End Property
    End Class

    ''' <summary>Theme selection shared by the whole program.</summary>
    Public Class StyleManager
        Inherits Component
        Private Shared _Style As eStyle = eStyle.Metro
        Private Shared _MetroParams As Metro.ColorTables.MetroColorGeneratorParameters = Metro.ColorTables.MetroColorGeneratorParameters.Default
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Shared Property Style As eStyle
            Get
                Return _Style
            End Get
            Set(ByVal value As eStyle)
                ' Only stores the value in this stub; in DotNetBar, setting the global style also
                ' restyles the DotNetBar controls and forms that are already open.
                _Style = value
            End Set
        End Property
        Public Shared Property MetroColorGeneratorParameters As Metro.ColorTables.MetroColorGeneratorParameters
            Get
                Return _MetroParams
            End Get
            Set(ByVal value As Metro.ColorTables.MetroColorGeneratorParameters)
                ' Only stores the parameters here; in DotNetBar, new Metro colour parameters
                ' recolour the open DotNetBar controls.
                _MetroParams = value
            End Set
        End Property
        Public Property ManagerStyle As eStyle
            Get
                Return Style
            End Get
            Set(ByVal value As eStyle)
                Style = value
            End Set
        End Property
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
            Get
                Return MetroColorGeneratorParameters
            End Get
            Set(ByVal value As Metro.ColorTables.MetroColorGeneratorParameters)
                MetroColorGeneratorParameters = value
            End Set
        End Property
    End Class
#End Region

#Region "Collections"
    ''' <summary>A list that tells its owner when it changes.</summary>
    Public Class ItemList(Of T)
        Inherits Collection(Of T)
        Public Event Changed As EventHandler
        Public Sub AddRange(ByVal items As T())
            For Each i As T In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class SubItemsCollection
        Inherits ItemList(Of BaseItem)
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As BaseItem
            Get
                For Each i As BaseItem In Me
                    If String.Equals(i.Name, name, StringComparison.OrdinalIgnoreCase) Then Return i
                Next
                Return Nothing
            End Get
        End Property
        Public Overloads Function Contains(ByVal name As String) As Boolean
            Return Item(name) IsNot Nothing
        End Function
    End Class

    Public Class ShortcutsCollection
        Inherits List(Of eShortcut)
    End Class
#End Region

#Region "Commands"
    Public Interface ICommandSource
        Property Command As Command
        Property CommandParameter As Object
    End Interface

    ''' <summary>An action shared by buttons, items and tiles: Executed runs when one of them is clicked or Execute is called.</summary>
    Public Class Command
        Inherits Component
        Private _Enabled As Boolean = True
        Private ReadOnly _Sources As New List(Of ICommandSource)
        Public Event Executed As EventHandler
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Sub New(ByVal container As IContainer, ByVal executed As EventHandler)
            Me.New(container)
            AddHandler Me.Executed, executed
        End Sub
        Public Property Name As String
        Public Property Text As String
        Public Property Checked As Boolean
        Public Property Visible As Boolean = True
        Public Property Image As Image
        Public Property ImageSmall As Image
        Public Property Enabled As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal value As Boolean)
                _Enabled = value
                For Each s As ICommandSource In _Sources
                    If TypeOf s Is Control Then
                        DirectCast(s, Control).Enabled = value
                    ElseIf TypeOf s Is BaseItem Then
                        DirectCast(s, BaseItem).Enabled = value
                    End If
                Next
            End Set
        End Property
        Public Sub Execute()
            Execute(Me)
        End Sub
        Public Sub Execute(ByVal source As Object)
            If _Enabled Then RaiseEvent Executed(source, EventArgs.Empty)
        End Sub
        ''' <summary>Called by a source when its Command property changes.</summary>
        Friend Shared Sub Attach(ByVal source As ICommandSource, ByVal oldCommand As Command, ByVal newCommand As Command)
            If oldCommand IsNot Nothing Then oldCommand._Sources.Remove(source)
            If newCommand IsNot Nothing Then
                newCommand._Sources.Add(source)
                If Not newCommand._Enabled Then
                    If TypeOf source Is Control Then DirectCast(source, Control).Enabled = False
                    If TypeOf source Is BaseItem Then DirectCast(source, BaseItem).Enabled = False
                End If
            End If
        End Sub
    End Class
#End Region

#Region "Items"
    Public Class ClickEventArgs
        Inherits EventArgs
        Public Property EventSource As eEventSource
        Public Property Button As MouseButtons
        Public Sub New()
        End Sub
        Public Sub New(ByVal source As eEventSource, ByVal button As MouseButtons)
            EventSource = source : Me.Button = button
        End Sub
    End Class
    Public Delegate Sub ClickEventHandler(ByVal sender As Object, ByVal e As ClickEventArgs)

    ''' <summary>An item of a bar, panel or container. Shown through a plain Windows Forms control (View).</summary>
    Public Class BaseItem
        Inherits Component
        Implements ICommandSource
        Private _Text As String = ""
        Private _Enabled As Boolean = True
        Private _Visible As Boolean = True
        Private _Image As Image
        Private _Command As Command
        Private _View As Control
        Private WithEvents _SubItems As New SubItemsCollection
        Public Event Click As ClickEventHandler
        Public Event MouseHover As EventHandler
        Public Event CheckedChanged As EventHandler
        Public Property Name As String
        Public Property Tag As Object
        Public Property Tooltip As String
        Public Property GlobalItem As Boolean
        Public Property CanCustomize As Boolean = True
        Public Property ItemAlignment As eItemAlignment
        Public Property Shortcut As eShortcut
        Public ReadOnly Property Shortcuts As New ShortcutsCollection
        Public Property CommandParameter As Object Implements ICommandSource.CommandParameter
        Public Property Command As Command Implements ICommandSource.Command
            Get
                Return _Command
            End Get
            Set(ByVal value As Command)
                Dim old As Command = _Command
                _Command = value
                Global.DevComponents.DotNetBar.Command.Attach(Me, old, value)
            End Set
        End Property
        Public Overridable Property Text As String
            Get
                Return _Text
            End Get
            Set(ByVal value As String)
                _Text = If(value, "")
                UpdateView()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal value As Boolean)
                _Enabled = value
                UpdateView()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(ByVal value As Boolean)
                _Visible = value
                UpdateView()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _Image
            End Get
            Set(ByVal value As Image)
                _Image = value
                UpdateView()
            End Set
        End Property
        Private _Checked As Boolean
        Public Property Checked As Boolean
            Get
                Return _Checked
            End Get
            Set(ByVal value As Boolean)
                If _Checked = value Then Return
                _Checked = value
                OnCheckedChanged()
            End Set
        End Property
        Protected Overridable Sub OnCheckedChanged()
            RaiseEvent CheckedChanged(Me, EventArgs.Empty)
        End Sub
        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return _SubItems
            End Get
        End Property
        Private Sub _SubItems_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _SubItems.Changed
            OnSubItemsChanged()
        End Sub
        Protected Overridable Sub OnSubItemsChanged()
        End Sub
        Public Property IsMouseOver As Boolean

        ''' <summary>Text without the markup (&lt;font ...&gt;, &lt;br/&gt;) the program writes into captions.</summary>
        Public Shared Function PlainText(ByVal text As String) As String
            If text Is Nothing Then Return ""
            text = Regex.Replace(text, "<br\s*/?>", vbCrLf, RegexOptions.IgnoreCase)
            Return Regex.Replace(text, "<[^>]*>", "")
        End Function

        ''' <summary>The control that shows this item; made once on first use.</summary>
        Friend Function GetView() As Control
            If _View Is Nothing Then
                _View = CreateView()
                If _View IsNot Nothing Then
                    AddHandler _View.MouseEnter, Sub(s, e) IsMouseOver = True
                    AddHandler _View.MouseLeave, Sub(s, e) IsMouseOver = False
                    AddHandler _View.MouseHover, Sub(s, e) RaiseEvent MouseHover(Me, e)
                    UpdateView()
                End If
            End If
            Return _View
        End Function
        Protected ReadOnly Property View As Control
            Get
                Return _View
            End Get
        End Property
        Protected Overridable Function CreateView() As Control
            Return Nothing
        End Function
        Protected Overridable Sub UpdateView()
            If _View Is Nothing Then Return
            _View.Enabled = _Enabled
            _View.Visible = _Visible
            If Not TypeOf _View Is TextBoxBase AndAlso Not TypeOf _View Is Panel Then _View.Text = PlainText(Text)
            If TypeOf _View Is ButtonBase Then DirectCast(_View, ButtonBase).Image = ViewImage()
            If Not String.IsNullOrEmpty(Tooltip) Then Tip.SetToolTip(_View, PlainText(Tooltip))
        End Sub
        Friend Shared ReadOnly Tip As New ToolTip
        Protected Overridable Function ViewImage() As Image
            Return _Image
        End Function
        ''' <summary>A button that clicks this item.</summary>
        Protected Function MakeButton() As Button
            Dim b As New Button With {.AutoSize = True, .TextImageRelation = TextImageRelation.ImageAboveText, .FlatStyle = FlatStyle.Flat}
            AddHandler b.Click, Sub(s, e) RaiseClick(eEventSource.Mouse, MouseButtons.Left)
            Return b
        End Function

        Friend Sub RaiseClick()
            RaiseClick(eEventSource.Code, MouseButtons.None)
        End Sub
        Friend Sub RaiseClick(ByVal source As eEventSource)
            RaiseClick(source, MouseButtons.None)
        End Sub
        Public Sub InvokeClick(ByVal source As eEventSource, ByVal button As MouseButtons)
            RaiseClick(source, button)
        End Sub
        Protected Overridable Sub RaiseClick(ByVal source As eEventSource, ByVal button As MouseButtons)
            If Not _Enabled Then Return
            RaiseEvent Click(Me, New ClickEventArgs(source, button))
            If _Command IsNot Nothing Then _Command.Execute(Me)
        End Sub
        Public Sub Refresh()
            If _View IsNot Nothing Then _View.Refresh()
        End Sub
        Public Sub Focus()
            If _View IsNot Nothing Then _View.Focus()
        End Sub
        Public Overridable Function Copy() As BaseItem
            Dim c As BaseItem = DirectCast(Activator.CreateInstance(Me.GetType()), BaseItem)
            c.Name = Name : c.Text = Text : c.Tag = Tag : c.Image = Image : c.Tooltip = Tooltip
            c.Command = Command : c.CommandParameter = CommandParameter : c.Enabled = Enabled : c.Visible = Visible
            AddHandler c.Click, Sub(s, e) RaiseEvent Click(Me, e)
            Return c
        End Function
        Public Overrides Function ToString() As String
            Return PlainText(Text)
        End Function
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal text As String)
            Me.Name = name : Me.Text = text
        End Sub
        Public Property ButtonStyle As eButtonStyle
        Public Property AutoExpandOnClick As Boolean
        Public Property ShowSubItems As Boolean = True
        Public Property ImagePosition As eImagePosition
        Public Property ColorTable As eButtonColor
        Protected Overrides Function CreateView() As Control
            Dim b As Button = MakeButton()
            b.TextImageRelation = TextImageRelation.ImageBeforeText
            Return b
        End Function
        ''' <summary>A click on an item with sub-items opens them as a menu.</summary>
        Protected Overrides Sub RaiseClick(ByVal source As eEventSource, ByVal button As MouseButtons)
            MyBase.RaiseClick(source, button)
            If SubItems.Count > 0 AndAlso View IsNot Nothing AndAlso ShowSubItems Then ShowSubItemsMenu(View, SubItems)
        End Sub
        Friend Shared Sub ShowSubItemsMenu(ByVal owner As Control, ByVal items As SubItemsCollection)
            Dim m As New ContextMenuStrip
            For Each si As BaseItem In items
                Dim it As BaseItem = si
                Dim mi As New ToolStripMenuItem(PlainText(it.Text), it.Image, Sub(s2, e2) it.InvokeClick(eEventSource.Mouse, MouseButtons.Left)) With {.Enabled = it.Enabled, .Visible = it.Visible}
                m.Items.Add(mi)
            Next
            m.Show(owner, 0, owner.Height)
        End Sub
    End Class

    ''' <summary>A button that lets the user pick a colour.</summary>
    Public Class ColorPickerDropDown
        Inherits ButtonItem
        Public Property SelectedColor As Color
        Public Event SelectedColorChanged As EventHandler
        Protected Overrides Sub RaiseClick(ByVal source As eEventSource, ByVal button As MouseButtons)
            MyBase.RaiseClick(source, button)
            Using d As New ColorDialog With {.Color = SelectedColor}
                If d.ShowDialog() = DialogResult.OK Then
                    SelectedColor = d.Color
                    RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
                End If
            End Using
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property Font As Font
        Public Property BorderType As eBorderType
        Public Property BorderSide As eBorderSide
        Public Property PaddingBottom As Integer
        Public Property PaddingTop As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property SingleLineColor As Color
        Public Property Width As Integer
        Public Property Height As Integer
        Public Property TextAlignment As StringAlignment
        Protected Overrides Function CreateView() As Control
            Dim l As New Label With {.AutoSize = True, .Padding = New System.Windows.Forms.Padding(3, 6, 3, 3)}
            If Not ForeColor.IsEmpty Then l.ForeColor = ForeColor
            If Not BackColor.IsEmpty Then l.BackColor = BackColor
            If Font IsNot Nothing Then l.Font = Font
            Return l
        End Function
    End Class

    Public Class TextBoxItem
        Inherits BaseItem
        Public Event LostFocus As EventHandler
        Public Event KeyUp As KeyEventHandler
        Public Property WatermarkColor As Color
        Public Property WatermarkText As String
        Public Property TextBoxWidth As Integer = 100
        Public Property MaxLength As Integer = 32767
        Public Overrides Property Text As String
            Get
                If View IsNot Nothing Then Return View.Text
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                If View IsNot Nothing Then View.Text = value
            End Set
        End Property
        Public ReadOnly Property TextBox As TextBox
            Get
                Return DirectCast(GetView(), TextBox)
            End Get
        End Property
        Protected Overrides Function CreateView() As Control
            Dim t As New TextBox With {.Width = TextBoxWidth, .MaxLength = MaxLength, .Text = MyBase.Text}
            AddHandler t.LostFocus, Sub(s, e) RaiseEvent LostFocus(Me, e)
            AddHandler t.KeyUp, Sub(s, e) RaiseEvent KeyUp(Me, e)
            AddHandler t.TextChanged, Sub(s, e) MyBase.Text = t.Text
            Return t
        End Function
    End Class

    Public Class ComboBoxItem
        Inherits BaseItem
        Private ReadOnly _Combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Public Event SelectedIndexChanged As EventHandler
        Public Sub New()
            AddHandler _Combo.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(Me, e)
        End Sub
        Public ReadOnly Property ComboBoxEx As ComboBox
            Get
                Return _Combo
            End Get
        End Property
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _Combo.Items
            End Get
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return _Combo.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                _Combo.SelectedIndex = value
            End Set
        End Property
        Public Property SelectedItem As Object
            Get
                Return _Combo.SelectedItem
            End Get
            Set(ByVal value As Object)
                _Combo.SelectedItem = value
            End Set
        End Property
        Public ReadOnly Property SelectedText As String
            Get
                Return _Combo.Text
            End Get
        End Property
        Public Property ComboWidth As Integer
            Get
                Return _Combo.Width
            End Get
            Set(ByVal value As Integer)
                _Combo.Width = value
            End Set
        End Property
        Public Property DropDownHeight As Integer
            Get
                Return _Combo.DropDownHeight
            End Get
            Set(ByVal value As Integer)
                _Combo.DropDownHeight = value
            End Set
        End Property
        Public Property DropDownWidth As Integer
            Get
                Return _Combo.DropDownWidth
            End Get
            Set(ByVal value As Integer)
                _Combo.DropDownWidth = value
            End Set
        End Property
        Public Property FontCombo As Boolean
        Protected Overrides Function CreateView() As Control
            Return _Combo
        End Function
        Protected Overrides Sub UpdateView()
            If View Is Nothing Then Return
            View.Enabled = Enabled : View.Visible = Visible
        End Sub
    End Class

    Public Class ProgressBarItem
        Inherits BaseItem
        Private ReadOnly _Bar As New ProgressBar
        Public Property Value As Integer
            Get
                Return _Bar.Value
            End Get
            Set(ByVal value As Integer)
                _Bar.Value = Math.Max(_Bar.Minimum, Math.Min(_Bar.Maximum, value))
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return _Bar.Maximum
            End Get
            Set(ByVal value As Integer)
                _Bar.Maximum = value
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return _Bar.Minimum
            End Get
            Set(ByVal value As Integer)
                _Bar.Minimum = value
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return _Bar.Width
            End Get
            Set(ByVal value As Integer)
                _Bar.Width = value
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return _Bar.Height
            End Get
            Set(ByVal value As Integer)
                _Bar.Height = value
            End Set
        End Property
        Public Property Size As Size
            Get
                Return _Bar.Size
            End Get
            Set(ByVal value As Size)
                _Bar.Size = value
            End Set
        End Property
        Public ReadOnly Property BackStyle As New ElementStyle
        Public Property ChunkGradientAngle As Integer
        Public Property ChunkColor As Color
        Public Property ChunkColor2 As Color
        Public Property MenuVisibility As eMenuVisibility
        Public Property RecentlyUsed As Boolean
        Public Property TextVisible As Boolean
        Protected Overrides Function CreateView() As Control
            Return _Bar
        End Function
        Protected Overrides Sub UpdateView()
            If View Is Nothing Then Return
            View.Enabled = Enabled : View.Visible = Visible
        End Sub
    End Class

    Public Class RadialMenuItem
        Inherits ButtonItem
    End Class

    ''' <summary>Groups items; shown as a flow panel of their views.</summary>
    Public Class ItemContainer
        Inherits BaseItem
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public Property LayoutOrientation As eOrientation
        Public Property MultiLine As Boolean
        Public Property ItemSpacing As Integer
        Public Property MinimumSize As Size
        Public Property Size As Size
            Get
                If View IsNot Nothing Then Return View.Size
                Return MinimumSize
            End Get
            Set(ByVal value As Size)
                MinimumSize = value
            End Set
        End Property
        Protected Overrides Function CreateView() As Control
            Dim p As New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Margin = New System.Windows.Forms.Padding(0)}
            Fill(p)
            Return p
        End Function
        Private Sub Fill(ByVal p As FlowLayoutPanel)
            p.FlowDirection = If(LayoutOrientation = eOrientation.Vertical AndAlso Not MultiLine, FlowDirection.TopDown, FlowDirection.LeftToRight)
            p.WrapContents = MultiLine OrElse LayoutOrientation = eOrientation.Vertical
            p.Controls.Clear()
            For Each i As BaseItem In SubItems
                Dim v As Control = i.GetView()
                If v IsNot Nothing Then p.Controls.Add(v)
            Next
        End Sub
        Protected Overrides Sub OnSubItemsChanged()
            If View IsNot Nothing Then Fill(DirectCast(View, FlowLayoutPanel))
        End Sub
        Friend Sub FitWidth(ByVal width As Integer)
            If View Is Nothing Then Return
            If MultiLine OrElse LayoutOrientation = eOrientation.Vertical Then
                View.MaximumSize = New Size(Math.Max(50, width), 0)
            End If
            For Each i As BaseItem In SubItems
                If TypeOf i Is ItemContainer Then DirectCast(i, ItemContainer).FitWidth(width)
            Next
        End Sub
    End Class

    Public Class GalleryContainer
        Inherits ItemContainer
        Public Property EnableGalleryPopup As Boolean
        Public Property PopupUsesStandardScrollbars As Boolean
    End Class

    ''' <summary>Base of the controls that show a row or panel of items.</summary>
    Public Class ItemHostControl
        Inherits FlowLayoutPanel
        Private WithEvents _Items As New SubItemsCollection
        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return _Items
            End Get
        End Property
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property LicenseKey As String
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property AntiAlias As Boolean
        Private Sub _Items_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Items.Changed
            RecalcLayout()
        End Sub
        ''' <summary>The control that shows the items' views.</summary>
        Protected Overridable ReadOnly Property ItemRow As Control
            Get
                Return Me
            End Get
        End Property
        Public Overridable Sub RecalcLayout()
            Dim row As Control = ItemRow
            row.SuspendLayout()
            row.Controls.Clear()
            For Each i As BaseItem In _Items
                Dim v As Control = i.GetView()
                If v IsNot Nothing Then row.Controls.Add(v)
            Next
            FitItems()
            row.ResumeLayout()
        End Sub
        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitItems()
        End Sub
        Private Sub FitItems()
            If _Items Is Nothing Then Return
            For Each i As BaseItem In _Items
                If TypeOf i Is ItemContainer Then DirectCast(i, ItemContainer).FitWidth(ClientSize.Width - 8)
            Next
        End Sub
    End Class

    Public Class ItemPanel
        Inherits ItemHostControl
        Public Sub New()
            AutoScroll = True
        End Sub
        Public Property LayoutOrientation As eOrientation
        Public Property FitButtonsToContainerWidth As Boolean
        Public Property ItemSpacing As Integer
        Public Property MultiLine As Boolean
        Public Property ResizeItemsToFit As Boolean
        Public Property ScrollBarAppearance As eScrollBarAppearance
    End Class

    Public Class RibbonBar
        Inherits ItemHostControl
        Public Property AutoOverflowEnabled As Boolean
        Public ReadOnly Property BackgroundMouseOverStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public ReadOnly Property TitleStyleMouseOver As New ElementStyle
        Public Property TitleVisible As Boolean
    End Class

#End Region

#Region "Buttons"
    ''' <summary>Bubble bar button: an item shown as an image button.</summary>
    Public Class BubbleButton
        Inherits BaseItem
        Public Property ImageLarge As Image
        Public Property TooltipText As String
            Get
                Return Tooltip
            End Get
            Set(ByVal value As String)
                Tooltip = value
                UpdateView()
            End Set
        End Property
        Public Property TagString As String
        Protected Overrides Function CreateView() As Control
            Dim b As Button = MakeButton()
            b.AutoSize = False
            b.Size = New Size(38, 38)
            b.FlatAppearance.BorderSize = 0
            b.BackColor = Color.Transparent
            b.Font = New Font(b.Font.FontFamily, 7.5!)
            b.TextImageRelation = TextImageRelation.Overlay
            Return b
        End Function
        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            ' Without a usable image the button shows its tooltip text, so that it stays visible.
            If View Is Nothing Then Return
            View.Text = If(Image Is Nothing OrElse Image.Width < 8, PlainText(Tooltip), "")
            Dim ancho As Integer = BubbleBar.Ancho(View.Text, View.Font, View.Height)
            If ancho = View.Width Then Return
            View.Width = ancho
            ' The bar lays its buttons out again, so that the wider button stays inside it.
            If TypeOf View.Parent?.Parent Is BubbleBar Then DirectCast(View.Parent.Parent, BubbleBar).RecalcLayout()
        End Sub
    End Class

    Public Class BubbleBarTab
        Inherits BaseItem
        Private WithEvents _Buttons As New SubItemsCollection
        Friend Owner As BubbleBar
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property Buttons As SubItemsCollection
            Get
                Return _Buttons
            End Get
        End Property
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property DarkBorderColor As Color
        Public Property LightBorderColor As Color
        Public Property PredefinedColor As eTabItemColor
        Public Property TextColor As Color
        Public ReadOnly Property IsSelected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
        End Property
        Private Sub _Buttons_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Buttons.Changed
            If Owner IsNot Nothing Then Owner.RecalcLayout()
        End Sub
    End Class

    Public Class TabColors
        Public Property BorderColor As Color
        Public Property BackColor As Color
    End Class

    ''' <summary>Tabs of bubble buttons, laid out in a row: the tab buttons, then the buttons of the selected tab.</summary>
    Public Class BubbleBar
        Inherits Control
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        ''' <summary>The designer sets the tabs' and buttons' texts after adding them.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RecalcLayout()
        End Sub
        Private WithEvents _Tabs As New ItemList(Of BubbleBarTab)
        Private _Selected As BubbleBarTab
        Private ReadOnly _Row As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .BackColor = Color.Transparent}
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(_Row)
        End Sub
        Public ReadOnly Property Tabs As ItemList(Of BubbleBarTab)
            Get
                Return _Tabs
            End Get
        End Property
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonBackAreaStyle As New ElementStyle
        Public ReadOnly Property MouseOverTabColors As New TabColors
        Public ReadOnly Property SelectedTabColors As New TabColors
        Public Property Alignment As eBubbleButtonAlignment
        Public Property AntiAlias As Boolean
        Public Property ImageSizeNormal As New Size(24, 24)
        Public Property LicenseKey As String
        Public Property ButtonBackgroundStretch As Boolean
        Public Property SelectedTab As BubbleBarTab
            Get
                Return _Selected
            End Get
            Set(ByVal value As BubbleBarTab)
                _Selected = value
                RecalcLayout()
            End Set
        End Property
        ' Placed as the program's designers place every bubble bar: centred on the bottom edge of its parent
        ' (Mono's anchoring moves a control anchored neither left nor right off centre in a padded panel).
        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            If Parent IsNot Nothing Then
                x = Math.Max(0, (Parent.ClientSize.Width - width) \ 2)
                y = Parent.ClientSize.Height - height
            End If
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub
        Private Sub _Tabs_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Tabs.Changed
            For Each t As BubbleBarTab In _Tabs
                t.Owner = Me
            Next
            If _Selected Is Nothing AndAlso _Tabs.Count > 0 Then _Selected = _Tabs(0)
            RecalcLayout()
        End Sub
        Public Sub RecalcLayout()
            If _Row Is Nothing Then Return
            _Row.SuspendLayout()
            _Row.Controls.Clear()
            Dim h As Integer = Math.Max(20, ImageSizeNormal.Height + 4)
            Dim vistas As New List(Of Control)
            If _Tabs.Count > 1 Then
                For Each t As BubbleBarTab In _Tabs
                    Dim tab As BubbleBarTab = t
                    Dim b As New Button With {.Text = tab.Text, .FlatStyle = FlatStyle.Flat, .Size = New Size(TextRenderer.MeasureText(tab.Text, Font).Width + 16, h), .Margin = New System.Windows.Forms.Padding(1)}
                    If tab Is _Selected Then b.Font = New Font(b.Font, FontStyle.Bold) : b.BackColor = tab.BackColor
                    AddHandler b.Click, Sub(s, e) SelectedTab = tab
                    _Row.Controls.Add(b)
                    vistas.Add(b)
                Next
            End If
            If _Selected IsNot Nothing Then
                For Each i As BaseItem In _Selected.Buttons
                    Dim v As Control = i.GetView()
                    If v Is Nothing Then Continue For
                    v.Size = New Size(Ancho(v.Text, v.Font, h), h)
                    v.Margin = New System.Windows.Forms.Padding(1)
                    _Row.Controls.Add(v)
                    If i.Visible Then vistas.Add(v)
                Next
            End If
            _Row.ResumeLayout()
            If Parent IsNot Nothing Then Acomodar(vistas, h + 2)
        End Sub
        ''' <summary>
        ''' Widens the bar (in front of the controls beside it) as far as its parent allows when its buttons
        ''' need more room, then gives it as many rows as they need at that width.
        ''' </summary>
        Private Sub Acomodar(ByVal vistas As List(Of Control), ByVal fila As Integer)
            Dim w As Integer = Math.Max(Width, Math.Min(vistas.Sum(Function(v) v.Width + 2) + 4, Parent.DisplayRectangle.Width))
            Dim filas As Integer = 1, x As Integer = 0
            For Each v As Control In vistas
                If x > 0 AndAlso x + v.Width + 2 > w Then filas += 1 : x = 0
                x += v.Width + 2
            Next
            If w > Width Then BringToFront()
            Size = New Size(w, filas * fila + 2)
        End Sub
        ''' <summary>Width of a button that shows its text (its image being unusable) in at most two lines.</summary>
        Friend Shared Function Ancho(ByVal texto As String, ByVal fuente As Font, ByVal h As Integer) As Integer
            If texto = "" Then Return h
            Dim una As Size = TextRenderer.MeasureText(texto, fuente)
            Dim a As Integer = una.Width \ 2
            Do While a < una.Width AndAlso TextRenderer.MeasureText(texto, fuente, New Size(a, 0), TextFormatFlags.WordBreak).Height > 2 * una.Height
                a += 4
            Loop
            Return Math.Max(h, Math.Min(a, una.Width) + 8)
        End Function
    End Class

    ''' <summary>Push button that runs its Command when clicked.</summary>
    Public Class ButtonX
        Inherits Button
        Implements ICommandSource
        Private _Command As Command
        Private ReadOnly _SubItems As New SubItemsCollection
        Private Shared ReadOnly Tip As New ToolTip
        Private _Tooltip As String
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property Checked As Boolean
        Public Property SubItemsExpandWidth As Integer
        Public Property ImagePosition As eImagePosition
        Public Property AutoExpandOnClick As Boolean
        Public Property CommandParameter As Object Implements ICommandSource.CommandParameter
        Public Property Command As Command Implements ICommandSource.Command
            Get
                Return _Command
            End Get
            Set(ByVal value As Command)
                Dim old As Command = _Command
                _Command = value
                Global.DevComponents.DotNetBar.Command.Attach(Me, old, value)
            End Set
        End Property
        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return _SubItems
            End Get
        End Property
        Public Property Tooltip As String
            Get
                Return _Tooltip
            End Get
            Set(ByVal value As String)
                _Tooltip = value
                Tip.SetToolTip(Me, value)
            End Set
        End Property
        ''' <summary>
        ''' Empty in this stub, so the button never pulses; DotNetBar's ButtonX.Pulse starts the
        ''' button's pulsing highlight animation.
        ''' </summary>
        Public Sub Pulse()
        End Sub
        Public Sub Pulse(ByVal count As Integer)
        End Sub
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If _SubItems.Count > 0 Then ButtonItem.ShowSubItemsMenu(Me, _SubItems)
            If _Command IsNot Nothing Then _Command.Execute(Me)
        End Sub
    End Class
#End Region

#Region "Panels and labels"
    Public Class LabelX
        Inherits Label
        Public Sub New()
            AutoSize = False
        End Sub
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ImageTextSpacing As Integer
        Public Property ImagePosition As eImagePosition
        Public Property SingleLineColor As Color
        Public Property VerticalTextTopUp As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property PaddingTop As Integer
        Public Property PaddingBottom As Integer
        Public Property TextOrientation As eOrientation
        Public Property WordWrap As Boolean
        Private _TextAlignment As StringAlignment
        Private _TextLineAlignment As StringAlignment = StringAlignment.Center
        Public Property TextAlignment As StringAlignment
            Get
                Return _TextAlignment
            End Get
            Set(ByVal value As StringAlignment)
                _TextAlignment = value
                Align()
            End Set
        End Property
        Public Property TextLineAlignment As StringAlignment
            Get
                Return _TextLineAlignment
            End Get
            Set(ByVal value As StringAlignment)
                _TextLineAlignment = value
                Align()
            End Set
        End Property
        Private Sub Align()
            Dim row As Integer = CInt(_TextLineAlignment), col As Integer = CInt(_TextAlignment)
            Dim a() As ContentAlignment = {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight,
                                           ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight,
                                           ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight}
            TextAlign = a(Math.Max(0, Math.Min(2, row)) * 3 + Math.Max(0, Math.Min(2, col)))
        End Sub
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' Captions may carry markup (<b>, <font>, <br/>); they are painted as plain text.
            If MyBase.Text IsNot Nothing AndAlso MyBase.Text.Contains("<") Then
                Dim t As String = BaseItem.PlainText(MyBase.Text)
                Using br As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                    Dim f As New StringFormat With {.Alignment = _TextAlignment, .LineAlignment = _TextLineAlignment}
                    e.Graphics.DrawString(t, Font, br, ClientRectangle, f)
                End Using
                If Image IsNot Nothing Then e.Graphics.DrawImage(Image, 0, 0)
            Else
                MyBase.OnPaint(e)
            End If
        End Sub
    End Class

    Public Class PanelEx
        Inherits Panel
        Public ReadOnly Property Style As New ItemStyle
        Public ReadOnly Property StyleMouseDown As New ItemStyle
        Public ReadOnly Property StyleMouseOver As New ItemStyle
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property CanvasColor As Color
        Public Property AntiAlias As Boolean
    End Class

    Public Class RibbonPanel
        Inherits Panel
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property CanvasColor As Color
    End Class

    ''' <summary>Shows a caption set for a control as a balloon at that control.</summary>
    Public Class BalloonTip
        Inherits Component
        Private ReadOnly _Captions As New Dictionary(Of Control, String)
        Private ReadOnly _Tip As New ToolTip With {.IsBalloon = True}
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property Enabled As Boolean = True
        Public Property LicenseKey As String
        Private Const AutoCloseTimeOut As Integer = 5
        Public Sub SetBalloonCaption(ByVal ctrl As Control, ByVal caption As String)
            _Captions(ctrl) = caption
        End Sub
        Public Sub ShowBalloon(ByVal ctrl As Control)
            Dim text As String = Nothing
            If ctrl Is Nothing OrElse Not _Captions.TryGetValue(ctrl, text) Then Return
            _Tip.Show(text, ctrl, 0, ctrl.Height, AutoCloseTimeOut * 1000)
        End Sub
        Public Sub Remove(ByVal ctrl As Control)
            If ctrl Is Nothing Then Return
            _Captions.Remove(ctrl)
            _Tip.Hide(ctrl)
        End Sub
    End Class
#End Region

#Region "Tooltips"
    Public Class SuperTooltipInfo
        Public Property HeaderText As String
        Public Property FooterText As String
        Public Property BodyText As String
        Public Property BodyImage As Image
        Public Property FooterImage As Image
        Public Property Color As eTooltipColor
        Public Property CustomSize As Size
        Public Sub New()
        End Sub
        Public Sub New(ByVal headerText As String, ByVal footerText As String, ByVal bodyText As String, ByVal bodyImage As Image, ByVal footerImage As Image, ByVal color As eTooltipColor)
            Me.HeaderText = headerText : Me.FooterText = footerText : Me.BodyText = bodyText
            Me.BodyImage = bodyImage : Me.FooterImage = footerImage : Me.Color = color
        End Sub
        Public Sub New(ByVal headerText As String, ByVal footerText As String, ByVal bodyText As String, ByVal bodyImage As Image, ByVal footerImage As Image, ByVal color As eTooltipColor, ByVal headerVisible As Boolean, ByVal footerVisible As Boolean, ByVal customSize As Size)
            Me.New(headerText, footerText, bodyText, bodyImage, footerImage, color)
            Me.CustomSize = customSize
        End Sub
    End Class

    ''' <summary>Rich tooltips, shown here as plain tooltips (header, body, footer).</summary>
    Public Class SuperTooltip
        Inherits Component
        Private ReadOnly _Tip As New ToolTip
        Private _Enabled As Boolean = True
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property LicenseKey As String
        Public Property Enabled As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal value As Boolean)
                _Enabled = value
                _Tip.Active = value
            End Set
        End Property
        Public Sub SetSuperTooltip(ByVal ctrl As Object, ByVal info As SuperTooltipInfo)
            Dim c As Control = TryCast(ctrl, Control)
            If c Is Nothing AndAlso TypeOf ctrl Is BaseItem Then c = DirectCast(ctrl, BaseItem).GetView()
            If c Is Nothing Then Return
            If info Is Nothing Then
                _Tip.SetToolTip(c, Nothing)
                Return
            End If
            Dim parts As New List(Of String)
            For Each s As String In {info.HeaderText, info.BodyText, info.FooterText}
                If Not String.IsNullOrEmpty(s) Then parts.Add(BaseItem.PlainText(s))
            Next
            _Tip.SetToolTip(c, String.Join(vbCrLf, parts))
        End Sub
    End Class
#End Region

#Region "Message helpers"
    ''' <summary>A short message shown over a form for a while.</summary>
    Public Class ToastNotification
        Public Shared Property ToastMargin As New Padding(0)
        Public Shared Sub Show(ByVal parent As Control, ByVal message As String, ByVal image As Image, ByVal timeoutInterval As Integer, ByVal glowColor As eToastGlowColor, ByVal position As eToastPosition)
            If parent Is Nothing Then Return
            ' The glowColor argument is ignored in this stub; DotNetBar's toast uses it for the
            ' glow drawn around the message.
            Dim host As Control = If(parent.FindForm(), parent)
            ' Shown once the current event is over (it may come from a form that is closing).
            If host.IsHandleCreated Then
                host.BeginInvoke(New MethodInvoker(Sub() ShowOn(host, message, image, timeoutInterval, position)))
            Else
                ShowOn(host, message, image, timeoutInterval, position)
            End If
        End Sub
        Private Shared Sub ShowOn(ByVal host As Control, ByVal message As String, ByVal image As Image, ByVal timeoutInterval As Integer, ByVal position As eToastPosition)
            If host.IsDisposed OrElse Not host.Visible Then Return
            Dim l As New Label With {.AutoSize = True, .Text = BaseItem.PlainText(message), .Image = image,
                                     .ImageAlign = ContentAlignment.MiddleLeft, .BackColor = Color.FromArgb(64, 64, 64),
                                     .ForeColor = Color.White, .Font = New Font(host.Font.FontFamily, 10.0!),
                                     .Padding = New System.Windows.Forms.Padding(If(image Is Nothing, 12, image.Width + 16), 12, 12, 12),
                                     .MaximumSize = New Size(Math.Max(200, host.ClientSize.Width - 40), 0)}
            host.Controls.Add(l)
            l.BringToFront()
            Dim m As Integer = 10 + ToastMargin.Left
            Dim col As Integer = CInt(position) Mod 3, row As Integer = CInt(position) \ 3
            Dim x As Integer = {m, (host.ClientSize.Width - l.Width) \ 2, host.ClientSize.Width - l.Width - m}(col)
            Dim y As Integer = {m, (host.ClientSize.Height - l.Height) \ 2, host.ClientSize.Height - l.Height - m}(row)
            l.Location = New Point(Math.Max(0, x), Math.Max(0, y))
            AddHandler l.Click, Sub(s, e) l.Dispose()
            Dim t As New Timer With {.Interval = Math.Max(500, timeoutInterval)}
            AddHandler t.Tick, Sub(s, e)
                                   t.Stop() : t.Dispose()
                                   l.Dispose()
                               End Sub
            t.Start()
        End Sub
    End Class

    ''' <summary>Message box; answers with the button pressed.</summary>
    Public Class MessageBoxEx
        ''' <summary>
        ''' Only stored in this stub: the Show overloads below never read it.
        ''' </summary>
        Public Shared Property EnableGlass As Boolean
        Public Shared Function Show(ByVal text As String) As DialogResult
            ' Goes straight to the Windows Forms MessageBox, so the dialog takes no DotNetBar
            ' styling; DotNetBar's MessageBoxEx shows its own message form drawn in the current
            ' style.
            Return MessageBox.Show(text)
        End Function
        Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function
    End Class

    Public Class TaskDialogInfo
        Public Property Title As String
        Public Property Header As String
        Public Property Text As String
        Public Property TopMost As Boolean
        Public Property TaskDialogIcon As eTaskDialogIcon
        Public Property DialogButtons As eTaskDialogButton = eTaskDialogButton.Ok
        Public Property CheckBoxCommand As Command
        Public Sub New()
        End Sub
    End Class

    ''' <summary>Dialog with a header, a text, an optional check box and buttons; answers with the button pressed.</summary>
    Public Class TaskDialog
        Public Shared Function Show(ByVal info As TaskDialogInfo) As eTaskDialogResult
            Return Show(Nothing, info)
        End Function
        Public Shared Function Show(ByVal owner As IWin32Window, ByVal info As TaskDialogInfo) As eTaskDialogResult
            Dim result As eTaskDialogResult = eTaskDialogResult.None
            Using f As New Form With {.Text = info.Title, .TopMost = info.TopMost, .FormBorderStyle = FormBorderStyle.FixedDialog,
                                      .MinimizeBox = False, .MaximizeBox = False, .StartPosition = FormStartPosition.CenterScreen,
                                      .ShowInTaskbar = False}
                Dim body As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Padding = New System.Windows.Forms.Padding(12)}
                If Not String.IsNullOrEmpty(info.Header) Then body.Controls.Add(New Label With {.Text = BaseItem.PlainText(info.Header), .AutoSize = True, .MaximumSize = New Size(460, 0), .Font = New Font(f.Font.FontFamily, 11.0!, FontStyle.Bold)})
                If Not String.IsNullOrEmpty(info.Text) Then body.Controls.Add(New Label With {.Text = BaseItem.PlainText(info.Text), .AutoSize = True, .MaximumSize = New Size(460, 0)})
                Dim chk As CheckBox = Nothing
                If info.CheckBoxCommand IsNot Nothing AndAlso info.CheckBoxCommand.Visible Then
                    chk = New CheckBox With {.Text = BaseItem.PlainText(info.CheckBoxCommand.Text), .Checked = info.CheckBoxCommand.Checked, .AutoSize = True}
                    body.Controls.Add(chk)
                End If
                Dim row As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .FlowDirection = FlowDirection.LeftToRight}
                Dim pairs As New List(Of KeyValuePair(Of eTaskDialogButton, eTaskDialogResult)) From {
                    New KeyValuePair(Of eTaskDialogButton, eTaskDialogResult)(eTaskDialogButton.Ok, eTaskDialogResult.Ok),
                    New KeyValuePair(Of eTaskDialogButton, eTaskDialogResult)(eTaskDialogButton.Yes, eTaskDialogResult.Yes),
                    New KeyValuePair(Of eTaskDialogButton, eTaskDialogResult)(eTaskDialogButton.No, eTaskDialogResult.No),
                    New KeyValuePair(Of eTaskDialogButton, eTaskDialogResult)(eTaskDialogButton.Retry, eTaskDialogResult.Retry),
                    New KeyValuePair(Of eTaskDialogButton, eTaskDialogResult)(eTaskDialogButton.Cancel, eTaskDialogResult.Cancel),
                    New KeyValuePair(Of eTaskDialogButton, eTaskDialogResult)(eTaskDialogButton.Close, eTaskDialogResult.Close)}
                Dim buttons As eTaskDialogButton = If(info.DialogButtons = eTaskDialogButton.None, eTaskDialogButton.Ok, info.DialogButtons)
                For Each p As KeyValuePair(Of eTaskDialogButton, eTaskDialogResult) In pairs
                    If (buttons And p.Key) = 0 Then Continue For
                    Dim r As eTaskDialogResult = p.Value
                    Dim b As New Button With {.Text = p.Key.ToString(), .AutoSize = True}
                    AddHandler b.Click, Sub(s, e)
                                            result = r
                                            f.Close()
                                        End Sub
                    row.Controls.Add(b)
                Next
                body.Controls.Add(row)
                f.Controls.Add(body)
                f.ClientSize = body.PreferredSize
                If owner Is Nothing Then f.ShowDialog() Else f.ShowDialog(owner)
                If chk IsNot Nothing Then info.CheckBoxCommand.Checked = chk.Checked
            End Using
            Return result
        End Function
    End Class
#End Region

#Region "Tabs"
    Public Class SuperTabItem
        Inherits BaseItem
        Friend Owner As SuperTabControl
        Private _Attached As Control
        Public Event MouseDown As MouseEventHandler
        Public Property AttachedControl As Control
            Get
                Return _Attached
            End Get
            Set(ByVal value As Control)
                _Attached = value
                If Owner IsNot Nothing Then Owner.RecalcLayout()
            End Set
        End Property
        Public Property KeyTips As String
        Public Property ImageAlignment As ImageAlignment
        Public Property PredefinedColor As eTabItemColor
        Public Property IsSelected As Boolean
        Friend Sub OnMouseDown(ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub
        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If Owner IsNot Nothing Then Owner.RecalcLayout()
        End Sub
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel
        Public Property TabItem As SuperTabItem
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class

    Public Class ControlBoxItem
        Inherits BaseItem
    End Class

    Public Class SuperTabControlBox
        Public Property Name As String
        Public Property Visible As Boolean = True
        Public ReadOnly Property MenuBox As New ControlBoxItem
        Public ReadOnly Property CloseBox As New ControlBoxItem
        Public ReadOnly Property SubItems As New SubItemsCollection
    End Class

    ''' <summary>Tab strip over panels: shows the panel of the selected tab.</summary>
    Public Class SuperTabControl
        Inherits Control
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private WithEvents _Tabs As New SubItemsCollection
        Private _Selected As SuperTabItem
        Private ReadOnly _Strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .WrapContents = True}
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(_Strip)
        End Sub
        Public ReadOnly Property Tabs As SubItemsCollection
            Get
                Return _Tabs
            End Get
        End Property
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public ReadOnly Property ItemPadding As New Padding
        ''' <summary>
        ''' Only stored in this stub, so tabs cannot be dragged; in DotNetBar, true lets the user
        ''' drag tabs into a new order.
        ''' </summary>
        Public Property ReorderTabsEnabled As Boolean
        Public Property SelectedTabFont As Font
        Public Property TabFont As Font
        Public Property TabStyle As eSuperTabStyle
        Public Property TabHorizontalSpacing As Integer
        Public Property TabVerticalSpacing As Integer
        Public Property TextAlignment As eItemAlignment
        Public Property FixedTabSize As Size
        Public Property TabAlignment As eTabStripAlignment
            Get
                Return _Align
            End Get
            Set(ByVal value As eTabStripAlignment)
                _Align = value
                _Strip.Dock = If(value = eTabStripAlignment.Left, DockStyle.Left, If(value = eTabStripAlignment.Right, DockStyle.Right, If(value = eTabStripAlignment.Bottom, DockStyle.Bottom, DockStyle.Top)))
                _Strip.FlowDirection = If(value = eTabStripAlignment.Left OrElse value = eTabStripAlignment.Right, FlowDirection.TopDown, FlowDirection.LeftToRight)
            End Set
        End Property
        Private _Align As eTabStripAlignment
        Public Property SelectedTab As SuperTabItem
            Get
                Return _Selected
            End Get
            Set(ByVal value As SuperTabItem)
                If value Is _Selected Then Return
                _Selected = value
                ShowSelected()
            End Set
        End Property
        Public Property SelectedTabIndex As Integer
            Get
                Return If(_Selected Is Nothing, -1, _Tabs.IndexOf(_Selected))
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < _Tabs.Count Then SelectedTab = TryCast(_Tabs(value), SuperTabItem) Else _PendingIndex = value
            End Set
        End Property
        Private _PendingIndex As Integer
        Private Sub _Tabs_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Tabs.Changed
            For Each t As BaseItem In _Tabs
                If TypeOf t Is SuperTabItem Then DirectCast(t, SuperTabItem).Owner = Me
            Next
            If _Selected Is Nothing AndAlso _Tabs.Count > 0 Then _Selected = TryCast(_Tabs(If(_PendingIndex > 0 AndAlso _PendingIndex < _Tabs.Count, _PendingIndex, 0)), SuperTabItem)
            ShowSelected()
        End Sub
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is SuperTabControlPanel Then
                e.Control.Dock = DockStyle.Fill
                ShowSelected()
            End If
        End Sub
        Private Sub ShowSelected()
            _Strip.Controls.Clear()
            For Each it As BaseItem In _Tabs
                Dim t As SuperTabItem = TryCast(it, SuperTabItem)
                If t Is Nothing Then Continue For
                Dim b As New Button With {.Text = BaseItem.PlainText(t.Text), .AutoSize = True, .FlatStyle = FlatStyle.Flat, .Enabled = t.Enabled, .Visible = t.Visible, .Image = t.Image, .TextImageRelation = TextImageRelation.ImageBeforeText}
                If t Is _Selected Then b.BackColor = SystemColors.Highlight : b.ForeColor = SystemColors.HighlightText
                AddHandler b.Click, Sub(s, e) SelectedTab = t
                AddHandler b.MouseDown, Sub(s, e) t.OnMouseDown(e)
                _Strip.Controls.Add(b)
                t.IsSelected = t Is _Selected
                If t.AttachedControl IsNot Nothing Then
                    t.AttachedControl.Visible = t Is _Selected
                    If t Is _Selected Then t.AttachedControl.BringToFront()
                End If
            Next
        End Sub
        Public Sub RecalcLayout()
            ShowSelected()
        End Sub
        ''' <summary>A tab's shortcut keys (F1, F2...) select it.</summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            For Each it As BaseItem In _Tabs
                Dim t As SuperTabItem = TryCast(it, SuperTabItem)
                If t IsNot Nothing AndAlso t.Visible AndAlso t.Enabled AndAlso t.Shortcuts.Contains(CType(keyData, eShortcut)) Then
                    SelectedTab = t
                    Return True
                End If
            Next
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Public Class TabItem
        Inherits BaseItem
        Friend Owner As TabControl
        Private _Attached As Control
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property AttachedControl As Control
            Get
                Return _Attached
            End Get
            Set(ByVal value As Control)
                _Attached = value
                If Owner IsNot Nothing Then Owner.RecalcLayout()
            End Set
        End Property
        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If Owner IsNot Nothing Then Owner.RecalcLayout()
        End Sub
        Public Property PredefinedColor As eTabItemColor
    End Class

    Public Class TabControlPanel
        Inherits Panel
        Public ReadOnly Property Style As New ItemStyle
        Public ReadOnly Property StyleMouseDown As New ItemStyle
        Public ReadOnly Property StyleMouseOver As New ItemStyle
        Public Property TabItem As TabItem
    End Class

    ''' <summary>DotNetBar tab control: buttons for the tabs over the panel of the selected tab.</summary>
    Public Class TabControl
        Inherits Control
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private WithEvents _Tabs As New ItemList(Of TabItem)
        Private _Selected As TabItem
        Private ReadOnly _Strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(_Strip)
        End Sub
        Public ReadOnly Property Tabs As ItemList(Of TabItem)
            Get
                Return _Tabs
            End Get
        End Property
        ''' <summary>
        ''' Only stored in this stub, so tabs cannot be dragged; in DotNetBar, true lets the user
        ''' reorder tabs by dragging them.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType
        Public Property SelectedTab As TabItem
            Get
                Return _Selected
            End Get
            Set(ByVal value As TabItem)
                _Selected = value
                ShowSelected()
            End Set
        End Property
        Public Property SelectedTabIndex As Integer
            Get
                Return If(_Selected Is Nothing, -1, _Tabs.IndexOf(_Selected))
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < _Tabs.Count Then SelectedTab = _Tabs(value)
            End Set
        End Property
        Private Sub _Tabs_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Tabs.Changed
            For Each t As TabItem In _Tabs
                t.Owner = Me
            Next
            If _Selected Is Nothing AndAlso _Tabs.Count > 0 Then _Selected = _Tabs(0)
            ShowSelected()
        End Sub
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is TabControlPanel Then e.Control.Dock = DockStyle.Fill : ShowSelected()
        End Sub
        Public Sub RecalcLayout()
            ShowSelected()
        End Sub
        Private Sub ShowSelected()
            _Strip.Controls.Clear()
            For Each t As TabItem In _Tabs
                Dim tab As TabItem = t
                Dim b As New Button With {.Text = BaseItem.PlainText(tab.Text), .AutoSize = True, .FlatStyle = FlatStyle.Flat}
                If tab Is _Selected Then b.BackColor = SystemColors.Highlight : b.ForeColor = SystemColors.HighlightText
                AddHandler b.Click, Sub(s, e)
                                        SelectedTab = tab
                                        tab.RaiseClick()
                                    End Sub
                _Strip.Controls.Add(b)
                If tab.AttachedControl IsNot Nothing Then
                    tab.AttachedControl.Visible = tab Is _Selected
                    If tab Is _Selected Then tab.AttachedControl.BringToFront()
                End If
            Next
        End Sub
    End Class

    Public Class RibbonTabItem
        Inherits BaseItem
        Friend Owner As RibbonControl
        Private _Panel As RibbonPanel
        Public Property Panel As RibbonPanel
            Get
                Return _Panel
            End Get
            Set(ByVal value As RibbonPanel)
                _Panel = value
                If Owner IsNot Nothing Then Owner.RecalcLayout()
            End Set
        End Property
        Public Sub [Select]()
            If Owner IsNot Nothing Then Owner.SelectedRibbonTabItem = Me
        End Sub
        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If Owner IsNot Nothing Then Owner.RecalcLayout()
        End Sub
    End Class

    Public Class RibbonControl
        Inherits Control
        Private WithEvents _Items As New SubItemsCollection
        Private _Selected As RibbonTabItem
        Private ReadOnly _Strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(_Strip)
        End Sub
        Public ReadOnly Property Items As SubItemsCollection
            Get
                Return _Items
            End Get
        End Property
        Public ReadOnly Property SystemText As New SystemText
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TabGroups As New List(Of Object)
        Public Property AutoExpand As Boolean
        Public Property KeyTipsFont As Font
        Public Property Style As eDotNetBarStyle
        Public Property TabGroupHeight As Integer
        Public Property CaptionVisible As Boolean
        Public Property CanCustomize As Boolean
        Friend Property SelectedRibbonTabItem As RibbonTabItem
            Get
                Return _Selected
            End Get
            Set(ByVal value As RibbonTabItem)
                _Selected = value
                ShowSelected()
            End Set
        End Property
        Private Sub _Items_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Items.Changed
            For Each i As BaseItem In _Items
                If TypeOf i Is RibbonTabItem Then DirectCast(i, RibbonTabItem).Owner = Me
            Next
            If _Selected Is Nothing Then
                For Each i As BaseItem In _Items
                    If TypeOf i Is RibbonTabItem Then _Selected = DirectCast(i, RibbonTabItem) : Exit For
                Next
            End If
            ShowSelected()
        End Sub
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is RibbonPanel Then e.Control.Dock = DockStyle.Fill : ShowSelected()
        End Sub
        Public Sub RecalcLayout()
            ShowSelected()
        End Sub
        Private Sub ShowSelected()
            _Strip.Controls.Clear()
            For Each i As BaseItem In _Items
                Dim t As RibbonTabItem = TryCast(i, RibbonTabItem)
                If t Is Nothing Then Continue For
                Dim b As New Button With {.Text = BaseItem.PlainText(t.Text), .AutoSize = True, .FlatStyle = FlatStyle.Flat, .Visible = t.Visible}
                If t Is _Selected Then b.BackColor = SystemColors.Highlight : b.ForeColor = SystemColors.HighlightText
                AddHandler b.Click, Sub(s, e)
                                        SelectedRibbonTabItem = t
                                        t.RaiseClick()
                                    End Sub
                _Strip.Controls.Add(b)
                t.Checked = t Is _Selected
                If t.Panel IsNot Nothing Then
                    t.Panel.Visible = t Is _Selected
                    If t Is _Selected Then t.Panel.BringToFront()
                End If
            Next
        End Sub
    End Class
#End Region

#Region "Wizard"
    Public Class WizardPage
        Inherits Panel
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
        Public Property AntiAlias As Boolean
        Public Property PageTitle As String
        Public Property PageDescription As String
        Private _NextButtonEnabled As eWizardButtonState
        ''' <summary>A change shows at once on the wizard's Next button while this page is shown.</summary>
        Public Property NextButtonEnabled As eWizardButtonState
            Get
                Return _NextButtonEnabled
            End Get
            Set(ByVal value As eWizardButtonState)
                _NextButtonEnabled = value
                Dim w As Wizard = If(Parent Is Nothing, Nothing, TryCast(Parent.Parent, Wizard))
                If w IsNot Nothing AndAlso w.SelectedPage Is Me Then w.SelectedPage = Me
            End Set
        End Property
        Public Property NextButtonVisible As eWizardButtonState
        Public Property BackButtonEnabled As eWizardButtonState
        Public Property BackButtonVisible As eWizardButtonState
        Public Property FinishButtonEnabled As eWizardButtonState
        Public Property InteriorPage As Boolean = True
    End Class

    Public Class WizardCancelPageChangeEventArgs
        Inherits CancelEventArgs
        Public Property OldPage As WizardPage
        Public Property NewPage As WizardPage
        Public Property PageChangeSource As eWizardPageChangeSource
    End Class
    Public Delegate Sub WizardCancelPageChangeEventHandler(ByVal sender As Object, ByVal e As WizardCancelPageChangeEventArgs)

    ''' <summary>Pages shown one at a time with Back/Next/Finish/Cancel buttons.</summary>
    Public Class Wizard
        Inherits UserControl
        Private WithEvents _Pages As New ItemList(Of WizardPage)
        Private _Selected As WizardPage
        Private ReadOnly _Header As New Label With {.Dock = DockStyle.Top, .Height = 48, .Font = New Font("Segoe UI", 10.0!, FontStyle.Bold)}
        Private ReadOnly _Body As New Panel With {.Dock = DockStyle.Fill}
        Private ReadOnly _Footer As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        Private ReadOnly _Back As New Button With {.Text = "< Back", .AutoSize = True}
        Private ReadOnly _Next As New Button With {.Text = "Next >", .AutoSize = True}
        Private ReadOnly _Finish As New Button With {.Text = "Finish", .AutoSize = True}
        Private ReadOnly _Cancel As New Button With {.Text = "Cancel", .AutoSize = True}
        Public Event WizardPageChanging As WizardCancelPageChangeEventHandler
        Public Event CancelButtonClick As CancelEventHandler
        Public Event FinishButtonClick As CancelEventHandler
        Public Sub New()
            _Footer.Controls.AddRange(New Control() {_Cancel, _Finish, _Next, _Back})
            Controls.Add(_Body) : Controls.Add(_Footer) : Controls.Add(_Header)
            AddHandler _Back.Click, Sub(s, e) Go(-1, eWizardPageChangeSource.BackButton)
            AddHandler _Next.Click, Sub(s, e) Go(1, eWizardPageChangeSource.NextButton)
            AddHandler _Cancel.Click, Sub(s, e) RaiseEvent CancelButtonClick(Me, New CancelEventArgs)
            AddHandler _Finish.Click, Sub(s, e) RaiseEvent FinishButtonClick(Me, New CancelEventArgs)
        End Sub
        Public ReadOnly Property WizardPages As ItemList(Of WizardPage)
            Get
                Return _Pages
            End Get
        End Property
        Public ReadOnly Property FooterStyle As New ElementStyle
        Public ReadOnly Property HeaderStyle As New ElementStyle
        Public Property HeaderImage As Image
        Public Property HeaderImageSize As Size
        Public Property HeaderCaptionFont As Font
        Public Property HeaderDescriptionFont As Font
        Public Property HeaderDescriptionIndent As Integer
        Public Property ButtonStyle As eWizardStyle
        Public Property FinishButtonTabIndex As Integer
        Public Property HelpButtonVisible As Boolean
        Public Property LicenseKey As String
        Public Property BackButtonText As String
            Get
                Return _Back.Text
            End Get
            Set(ByVal value As String)
                _Back.Text = value
            End Set
        End Property
        Public Property NextButtonText As String
            Get
                Return _Next.Text
            End Get
            Set(ByVal value As String)
                _Next.Text = value
            End Set
        End Property
        Public Property FinishButtonText As String
            Get
                Return _Finish.Text
            End Get
            Set(ByVal value As String)
                _Finish.Text = value
            End Set
        End Property
        Public Property CancelButtonText As String
            Get
                Return _Cancel.Text
            End Get
            Set(ByVal value As String)
                _Cancel.Text = value
            End Set
        End Property
        Public Property SelectedPage As WizardPage
            Get
                Return _Selected
            End Get
            Set(ByVal value As WizardPage)
                _Selected = value
                ShowSelected()
            End Set
        End Property
        Public Property SelectedPageIndex As Integer
            Get
                Return _Pages.IndexOf(_Selected)
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < _Pages.Count Then SelectedPage = _Pages(value)
            End Set
        End Property
        Public Sub NavigateNext()
            Go(1, eWizardPageChangeSource.Code)
        End Sub
        Private Sub Go(ByVal delta As Integer, ByVal source As eWizardPageChangeSource)
            Dim i As Integer = _Pages.IndexOf(_Selected) + delta
            If i < 0 OrElse i >= _Pages.Count Then Return
            Dim e As New WizardCancelPageChangeEventArgs With {.OldPage = _Selected, .NewPage = _Pages(i), .PageChangeSource = source}
            RaiseEvent WizardPageChanging(Me, e)
            If e.Cancel OrElse e.NewPage Is Nothing Then Return
            SelectedPage = e.NewPage
        End Sub
        Private Sub _Pages_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _Pages.Changed
            For Each p As WizardPage In _Pages
                If p.Parent IsNot _Body Then _Body.Controls.Add(p)
                p.Dock = DockStyle.Fill
            Next
            If _Selected Is Nothing AndAlso _Pages.Count > 0 Then _Selected = _Pages(0)
            ShowSelected()
        End Sub
        Private Sub ShowSelected()
            For Each p As WizardPage In _Pages
                p.Visible = p Is _Selected
            Next
            If _Selected Is Nothing Then Return
            _Header.Text = BaseItem.PlainText(_Selected.PageTitle) & vbCrLf & BaseItem.PlainText(_Selected.PageDescription)
            Dim i As Integer = _Pages.IndexOf(_Selected)
            _Back.Enabled = i > 0 AndAlso _Selected.BackButtonEnabled <> eWizardButtonState.False
            _Back.Visible = _Selected.BackButtonVisible <> eWizardButtonState.False
            _Next.Enabled = i < _Pages.Count - 1 AndAlso _Selected.NextButtonEnabled <> eWizardButtonState.False
            _Next.Visible = _Selected.NextButtonVisible <> eWizardButtonState.False
            _Finish.Enabled = _Selected.FinishButtonEnabled <> eWizardButtonState.False
        End Sub
    End Class
#End Region

#Region "Forms"
    Public Class OfficeForm
        Inherits Form
        Public Property EnableGlass As Boolean
        Public Property FlattenMDIBorder As Boolean
        Public Property TitleText As String
    End Class

    Public Class Office2007Form
        Inherits OfficeForm
    End Class

#End Region

End Namespace
