' Stand-in for DevExpress.XtraTreeList (unbound TreeList with nodes, columns, focused node), written from
' how EasyRecruit uses it (a settings navigator); built on a WinForms TreeView showing the first column.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList
    Public Enum LineStyle
        None
        Percent50
        Dark
        Solid
    End Enum
    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property OldNode As TreeListNode
        Public ReadOnly Property Node As TreeListNode
        Public Sub New(oldNode As TreeListNode, node As TreeListNode)
            Me.OldNode = oldNode : Me.Node = node
        End Sub
    End Class

    Public Class TreeListOptionsView
        Public Property ShowButtons As Boolean = True
        Public Property ShowColumns As Boolean = True
        Public Property ShowHorzLines As Boolean = True
        Public Property ShowVertLines As Boolean = True
        Public Property ShowIndentAsRowStyle As Boolean
        Public Property ShowIndicator As Boolean = True
        Public Property ShowRoot As Boolean = True
    End Class

    Public Class TreeListOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property MultiSelect As Boolean
    End Class

    Public Class TreeListAppearances
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
    End Class

    Public Class TreeList
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly tv As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False, .FullRowSelect = True, .BorderStyle = System.Windows.Forms.BorderStyle.None}
        Private ReadOnly all As New List(Of TreeListNode)
        Private silent As Boolean
        Private m_old As TreeListNode
        Public ReadOnly Property Columns As New TreeListColumnCollection
        Public ReadOnly Property Nodes As New TreeListNodes
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property OptionsSelection As New TreeListOptionsSelection
        Public ReadOnly Property Appearance As New TreeListAppearances
        Public Shadows Property BorderStyle As BorderStyles
        Public Property TreeLineStyle As LineStyle = LineStyle.Percent50
        Public Property VertScrollVisibility As ScrollVisibility = ScrollVisibility.Auto
        Public Property HorzScrollVisibility As ScrollVisibility = ScrollVisibility.Auto
        ' ImageCollection or ImageList giving the node images.
        Public Property SelectImageList As Object
        Public Property StateImageList As Object
        Public Event FocusedNodeChanged As EventHandler(Of FocusedNodeChangedEventArgs)

        Public Sub New()
            Controls.Add(tv)
            AddHandler tv.AfterSelect, Sub()
                                           Dim n = FocusedNode
                                           If silent OrElse n Is m_old Then Return
                                           Dim o = m_old
                                           m_old = n
                                           RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(o, n))
                                       End Sub
            ' A node is focused as soon as the mouse goes down on it, before Click.
            AddHandler tv.MouseDown, Sub(s, e)
                                         Dim n = tv.GetNodeAt(e.Location)
                                         If n IsNot Nothing AndAlso n IsNot tv.SelectedNode Then tv.SelectedNode = n
                                         OnMouseDown(e)
                                     End Sub
            AddHandler tv.Click, Sub(s, e) OnClick(e)
            AddHandler tv.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler tv.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler tv.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler tv.HandleCreated, Sub() ApplyLook()
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(150, 200)
            End Get
        End Property

        Public Property RowHeight As Integer
            Get
                Return tv.ItemHeight
            End Get
            Set(value As Integer)
                tv.ItemHeight = Math.Max(value, 1)
            End Set
        End Property

        Private Sub ApplyLook()
            Dim il = TryCast(SelectImageList, ImageList)
            Dim ic = TryCast(SelectImageList, ImageCollection)
            If ic IsNot Nothing Then il = ic.ToImageList()
            tv.ImageList = il
            If Appearance.Row.HasFont Then tv.Font = Appearance.Row.Font
            If Not Appearance.Row.BackColor.IsEmpty Then tv.BackColor = Appearance.Row.BackColor
            If Not Appearance.Row.ForeColor.IsEmpty Then tv.ForeColor = Appearance.Row.ForeColor
            tv.ShowPlusMinus = OptionsView.ShowButtons
            tv.ShowRootLines = OptionsView.ShowButtons
            tv.ShowLines = TreeLineStyle <> LineStyle.None AndAlso OptionsView.ShowButtons
            tv.Scrollable = VertScrollVisibility <> ScrollVisibility.Never
        End Sub

        Public Function AppendNode(nodeData As Object, parentNodeId As Integer) As TreeListNode
            Return AppendNode(nodeData, parentNodeId, 0, 0, -1)
        End Function
        Public Function AppendNode(nodeData As Object, parentNode As TreeListNode) As TreeListNode
            Return AppendNode(nodeData, If(parentNode Is Nothing, -1, parentNode.Id), 0, 0, -1)
        End Function
        ' nodeData: the cell values (Object array) or a DataRow.
        Public Function AppendNode(nodeData As Object, parentNodeId As Integer, imageIndex As Integer, selectImageIndex As Integer, stateImageIndex As Integer) As TreeListNode
            Dim vals As Object()
            If TypeOf nodeData Is DataRow Then
                vals = CType(nodeData, DataRow).ItemArray
            ElseIf TypeOf nodeData Is Object() Then
                vals = CType(CType(nodeData, Object()).Clone(), Object())
            Else
                vals = {nodeData}
            End If
            Dim parent = FindNodeByID(parentNodeId)
            Dim n As New TreeListNode(Me, all.Count, vals) With {.ImageIndex = imageIndex, .SelectImageIndex = selectImageIndex, .StateImageIndex = stateImageIndex, .ParentNode = parent}
            all.Add(n)
            If parent Is Nothing Then
                Nodes.Add(n) : tv.Nodes.Add(n.TreeNode)
            Else
                parent.Nodes.Add(n) : parent.TreeNode.Nodes.Add(n.TreeNode)
            End If
            If tv.SelectedNode Is Nothing Then
                silent = True : tv.SelectedNode = n.TreeNode : m_old = n : silent = False
            End If
            Return n
        End Function

        Public Function FindNodeByID(id As Integer) As TreeListNode
            Return If(id >= 0 AndAlso id < all.Count, all(id), Nothing)
        End Function

        Public Property FocusedNode As TreeListNode
            Get
                Return If(tv.SelectedNode Is Nothing, Nothing, CType(tv.SelectedNode.Tag, TreeListNode))
            End Get
            Set(value As TreeListNode)
                tv.SelectedNode = value?.TreeNode
            End Set
        End Property
        Public Sub SetFocusedNode(node As TreeListNode)
            FocusedNode = node
        End Sub

        ' Index among the nodes currently shown (parents expanded), top to bottom.
        Public Function GetNodeByVisibleIndex(index As Integer) As TreeListNode
            Dim i = 0
            Dim tn = If(tv.Nodes.Count > 0, tv.Nodes(0), Nothing)
            While tn IsNot Nothing
                If i = index Then Return CType(tn.Tag, TreeListNode)
                i += 1
                tn = tn.NextVisibleNode
            End While
            Return Nothing
        End Function

        Friend Sub NodeChanged(n As TreeListNode)
            n.TreeNode.Text = If(n.GetValue(0), "").ToString()
        End Sub

        Public Sub ClearNodes()
            tv.Nodes.Clear() : Nodes.Clear() : all.Clear() : m_old = Nothing
        End Sub
        Public Sub ExpandAll()
            tv.ExpandAll()
        End Sub
        Public Sub BeginUnboundLoad()
            tv.BeginUpdate()
        End Sub
        Public Sub EndUnboundLoad()
            tv.EndUpdate()
        End Sub
        Public Sub BeginUpdate()
            tv.BeginUpdate()
        End Sub
        Public Sub EndUpdate()
            tv.EndUpdate()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyLook()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTreeList.Nodes
    Public Class TreeListNode
        Private ReadOnly vals As Object()
        Friend ReadOnly TreeNode As TreeNode
        Public ReadOnly Property TreeList As TreeList
        Public ReadOnly Property Id As Integer
        Public ReadOnly Property Nodes As New TreeListNodes
        Public Property ParentNode As TreeListNode
        Public Property StateImageIndex As Integer = -1
        Public Property Tag As Object

        Friend Sub New(owner As TreeList, id As Integer, values As Object())
            TreeList = owner : Me.Id = id : vals = values
            TreeNode = New TreeNode(If(If(values.Length > 0, values(0), ""), "").ToString()) With {.Tag = Me}
        End Sub

        Private img, selImg As Integer
        Public Property ImageIndex As Integer
            Get
                Return img
            End Get
            Set(value As Integer)
                img = value : TreeNode.ImageIndex = value
            End Set
        End Property
        Public Property SelectImageIndex As Integer
            Get
                Return selImg
            End Get
            Set(value As Integer)
                selImg = value : TreeNode.SelectedImageIndex = value
            End Set
        End Property
        Public Property Expanded As Boolean
            Get
                Return TreeNode.IsExpanded
            End Get
            Set(value As Boolean)
                If value Then TreeNode.Expand() Else TreeNode.Collapse()
            End Set
        End Property

        ' Cell value by column index, field name or TreeListColumn.
        Default Public Property Item(column As Object) As Object
            Get
                Dim i = ColumnIndex(column)
                Return If(i >= 0 AndAlso i < vals.Length, vals(i), Nothing)
            End Get
            Set(value As Object)
                Dim i = ColumnIndex(column)
                If i >= 0 AndAlso i < vals.Length Then vals(i) = value : TreeList.NodeChanged(Me)
            End Set
        End Property
        Public Function GetValue(column As Object) As Object
            Return Item(column)
        End Function
        Public Sub SetValue(column As Object, value As Object)
            Item(column) = value
        End Sub
        Public Function GetDisplayText(column As Object) As String
            Return If(Item(column), "").ToString()
        End Function

        Private Function ColumnIndex(column As Object) As Integer
            If TypeOf column Is TreeListColumn Then Return TreeList.Columns.IndexOf(CType(column, TreeListColumn))
            If TypeOf column Is String Then
                Dim c = TreeList.Columns(CStr(column))
                Return If(c Is Nothing, -1, TreeList.Columns.IndexOf(c))
            End If
            Return CInt(column)
        End Function
    End Class

    Public Class TreeListNodes
        Inherits Collection(Of TreeListNode)
    End Class
End Namespace

Namespace DevExpress.XtraTreeList.Columns
    Public Class TreeListOptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowMoveToCustomizationForm As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class TreeListColumn
        Inherits Component
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property MinWidth As Integer = 20
        Public Property Width As Integer = 75
        Public Property VisibleIndex As Integer = -1
        Public Property Visible As Boolean = True
        Public ReadOnly Property OptionsColumn As New TreeListOptionsColumn
    End Class

    Public Class TreeListColumnCollection
        Inherits Collection(Of TreeListColumn)
        Default Public Overloads ReadOnly Property Item(fieldName As String) As TreeListColumn
            Get
                Return Items.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
        Public Sub AddRange(cols As TreeListColumn())
            For Each c In cols : Add(c) : Next
        End Sub
    End Class
End Namespace
