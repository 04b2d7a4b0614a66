' Stand-in for the commercial DevComponents DotNetBar library, written from the program's callers.
' Namespace DevComponents.AdvTree: a tree of check-box nodes, shown through a TreeView.
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Namespace DevComponents.AdvTree

    Public Class Cell
        Public Sub New()
        End Sub
        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub
        Public Property Text As String
        Public Property Tag As Object
    End Class

    ''' <summary>Child nodes of a node or of the tree; mirrored into the TreeView nodes.</summary>
    Public Class NodeCollection
        Inherits ItemList(Of Node)
        Private ReadOnly _Target As TreeNodeCollection
        Private ReadOnly _Parent As Node
        Friend Sub New(ByVal target As TreeNodeCollection, ByVal parent As Node)
            _Target = target : _Parent = parent
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Node)
            item.SetParent(_Parent)
            _Target.Insert(index, item.TreeNode)
            MyBase.InsertItem(index, item)
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).SetParent(Nothing)
            _Target.RemoveAt(index)
            MyBase.RemoveItem(index)
        End Sub
        Protected Overrides Sub ClearItems()
            _Target.Clear()
            MyBase.ClearItems()
        End Sub
    End Class

    ''' <summary>A tree node with a check box; NodeClick runs after a click on it (its check box already toggled).</summary>
    Public Class Node
        Inherits Component
        Friend ReadOnly TreeNode As New TreeNode
        Private _Parent As Node
        Private ReadOnly _Nodes As NodeCollection
        Private ReadOnly _Cells As New List(Of Cell)
        Public Event NodeClick As EventHandler
        Public Sub New()
            TreeNode.Tag = Me
            _Nodes = New NodeCollection(TreeNode.Nodes, Me)
        End Sub
        Public Sub New(ByVal text As String)
            Me.New()
            Me.Text = text
        End Sub
        Public Property Name As String
            Get
                Return TreeNode.Name
            End Get
            Set(ByVal value As String)
                TreeNode.Name = value
            End Set
        End Property
        Public Property Text As String
            Get
                Return TreeNode.Text
            End Get
            Set(ByVal value As String)
                TreeNode.Text = BaseItem.PlainText(value)
            End Set
        End Property
        Public Property Tag As Object
        Private _CheckBoxVisible As Boolean
        Public Property CheckBoxVisible As Boolean
            Get
                Return _CheckBoxVisible
            End Get
            Set(ByVal value As Boolean)
                _CheckBoxVisible = value
                ' Turning on one node's check box sets CheckBoxes on the whole TreeView, so every
                ' node then shows one. AdvTree shows a check box only on the nodes that ask for
                ' it.
                If value AndAlso TreeNode.TreeView IsNot Nothing Then TreeNode.TreeView.CheckBoxes = True
            End Set
        End Property
        Public Property Checked As Boolean
            Get
                Return TreeNode.Checked
            End Get
            Set(ByVal value As Boolean)
                TreeNode.Checked = value
            End Set
        End Property
        Public Property Expanded As Boolean
            Get
                Return TreeNode.IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then TreeNode.Expand() Else TreeNode.Collapse()
            End Set
        End Property
        Public Sub Expand()
            TreeNode.Expand()
        End Sub
        Public ReadOnly Property Nodes As NodeCollection
            Get
                Return _Nodes
            End Get
        End Property
        Public ReadOnly Property Parent As Node
            Get
                Return _Parent
            End Get
        End Property
        ''' <summary>
        ''' Cells are kept here but never drawn, unlike AdvTree, which shows a node's extra cells as
        ''' columns.
        ''' </summary>
        Public ReadOnly Property Cells As List(Of Cell)
            Get
                Return _Cells
            End Get
        End Property
        Friend Sub SetParent(ByVal p As Node)
            _Parent = p
        End Sub
        Friend Sub OnNodeClick()
            RaiseEvent NodeClick(Me, EventArgs.Empty)
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class NodeConnector
        Inherits Component
        ''' <summary>
        ''' Only stored: the TreeView draws its own connector lines and ignores this colour, where
        ''' AdvTree draws its connectors in it.
        ''' </summary>
        Public Property LineColor As Color
    End Class

    ''' <summary>Tree control of Node objects on a TreeView (check boxes shown when a node asks for one).</summary>
    Public Class AdvTree
        Inherits TreeView
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private ReadOnly _Nodes As NodeCollection
        Private ReadOnly _Styles As New List(Of ElementStyle)
        Public Sub New()
            _Nodes = New NodeCollection(MyBase.Nodes, Nothing)
            AddHandler _Nodes.Changed, Sub(s, e) CheckBoxes = CheckBoxes OrElse AnyCheckBox(_Nodes)
        End Sub
        Private Shared Function AnyCheckBox(ByVal nodes As NodeCollection) As Boolean
            For Each n As Node In nodes
                If n.CheckBoxVisible OrElse AnyCheckBox(n.Nodes) Then Return True
            Next
            Return False
        End Function
        Public Shadows ReadOnly Property Nodes As NodeCollection
            Get
                Return _Nodes
            End Get
        End Property
        Public ReadOnly Property Styles As List(Of ElementStyle)
            Get
                Return _Styles
            End Get
        End Property
        ''' <summary>
        ''' BackgroundStyle, NodesConnector and NodeStyle are stored but never applied to the
        ''' drawing, where AdvTree paints with them.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property LicenseKey As String
        Public Property NodesConnector As NodeConnector
        Public Property NodeStyle As ElementStyle
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Not CheckBoxes AndAlso AnyCheckBox(_Nodes) Then CheckBoxes = True
        End Sub
        Protected Overrides Sub OnNodeMouseClick(ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            Dim n As Node = TryCast(e.Node.Tag, Node)
            If n Is Nothing Then Return
            n.OnNodeClick()
        End Sub
    End Class
End Namespace
