' Stand-in for DevExpress.XtraGrid: the grid control, its columns, levels (master-detail), options and
' event args, written from how EasyRecruit calls them. The grid view itself is in XtraGrid.Views.vb.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum
    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum
End Namespace

Namespace DevExpress.XtraGrid
    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

    ' A detail level: the child rows of RelationName are shown with LevelTemplate.
    Public Class GridLevelNode
        Public Property RelationName As String = ""
        Public Property LevelTemplate As BaseView
    End Class

    Public Class GridLevelNodeCollection
        Inherits Collection(Of GridLevelNode)
        Friend Owner As GridControl
        ' Adding a level for a relation replaces an earlier one of the same name.
        Public Overloads Function Add(relationName As String, template As BaseView) As GridLevelNode
            For i As Integer = Count - 1 To 0 Step -1
                If Item(i).RelationName = relationName Then RemoveItem(i)
            Next
            Dim n As New GridLevelNode With {.RelationName = relationName, .LevelTemplate = template}
            Add(n)
            Return n
        End Function
        Public Sub AddRange(nodes As GridLevelNode())
            For Each n In nodes : Add(n) : Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As GridLevelNode)
            MyBase.InsertItem(index, item) : Owner?.UpdateDetail()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Owner?.UpdateDetail()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Owner?.UpdateDetail()
        End Sub
    End Class

    Public Class GridLevelTree
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class ViewCollection
        Inherits Collection(Of BaseView)
        Friend Owner As GridControl
        Public Sub AddRange(views As BaseView())
            For Each v In views : Add(v) : Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseView)
            MyBase.InsertItem(index, item)
            If item.m_grid Is Nothing Then item.m_grid = Owner
        End Sub
    End Class

    Public Class ControlNavigator
        Public Property Name As String = ""
    End Class

    Public Class GridGroupSummaryItem
        Public Property SummaryType As DevExpress.Data.SummaryItemType
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
    End Class

    ' Group summaries (held only: the grids here are never grouped).
    Public Class GridGroupSummaryItemCollection
        Inherits Collection(Of GridGroupSummaryItem)
        Public ReadOnly Property View As GridView
        Public Sub New(view As GridView)
            Me.View = view
        End Sub
        Public Overloads Function Add(type As DevExpress.Data.SummaryItemType, fieldName As String) As GridGroupSummaryItem
            Dim it As New GridGroupSummaryItem With {.SummaryType = type, .FieldName = fieldName}
            Add(it)
            Return it
        End Function
    End Class

    ' Shows the rows of DataSource (DataTable, DataView, or DataSet + DataMember) through MainView.
    ' With a LevelTree node whose relation exists on the source table, a second view under the main one
    ' shows the child rows of the focused master row.
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1
        Public Const AutoFilterRowHandle As Integer = Integer.MinValue + 2

        Private m_main As BaseView
        Private m_source As Object, m_member As String = ""
        Private detail As GridView
        Private ReadOnly splitter As New Splitter With {.Dock = DockStyle.Bottom, .Visible = False}
        Public ReadOnly Property ViewCollection As New ViewCollection
        Public ReadOnly Property LevelTree As New GridLevelTree
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        Public Property UseEmbeddedNavigator As Boolean

        Public Sub New()
            ViewCollection.Owner = Me
            LevelTree.Nodes.Owner = Me
            Controls.Add(splitter)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(400, 200)
            End Get
        End Property

        Public Property MainView As BaseView
            Get
                Return m_main
            End Get
            Set(value As BaseView)
                If value Is m_main Then Return
                If m_main IsNot Nothing Then Controls.Remove(m_main.Host)
                m_main = value
                If value Is Nothing Then Return
                value.m_grid = Me
                If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                Dim h = value.Host
                h.Dock = DockStyle.Fill
                Controls.Add(h)
                h.BringToFront()
                Rebind()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return m_source
            End Get
            Set(value As Object)
                m_source = value : Rebind()
            End Set
        End Property
        Public Property DataMember As String
            Get
                Return m_member
            End Get
            Set(value As String)
                m_member = If(value, "") : Rebind()
            End Set
        End Property

        ' The DataView the main view reads its rows from.
        Private Function ResolveSource() As DataView
            Dim s = m_source
            If TypeOf s Is DataSet Then
                Dim ds = CType(s, DataSet)
                If m_member <> "" AndAlso ds.Tables.Contains(m_member) Then
                    s = ds.Tables(m_member)
                ElseIf ds.Tables.Count > 0 Then
                    s = ds.Tables(0)
                Else
                    s = Nothing
                End If
            End If
            If TypeOf s Is DataTable Then Return New DataView(CType(s, DataTable))
            If TypeOf s Is DataView Then Return CType(s, DataView)
            Return Nothing
        End Function

        Private Sub Rebind()
            Dim gv = TryCast(m_main, GridView)
            If gv Is Nothing Then Return
            gv.SetSource(ResolveSource(), Nothing, Nothing)
            UpdateDetail()
        End Sub

        ' Picks the first level whose relation exists on the main table and shows the focused row's children.
        Friend Sub UpdateDetail()
            Dim mv = TryCast(m_main, GridView)
            Dim t = mv?.SourceTable
            Dim nv As GridView = Nothing, rel As DataRelation = Nothing
            If t IsNot Nothing Then
                For Each n In LevelTree.Nodes
                    If TypeOf n.LevelTemplate Is GridView AndAlso n.LevelTemplate IsNot mv AndAlso t.ChildRelations.Contains(n.RelationName) Then
                        nv = CType(n.LevelTemplate, GridView) : rel = t.ChildRelations(n.RelationName)
                        Exit For
                    End If
                Next
            End If
            If nv IsNot detail Then
                If detail IsNot Nothing Then Controls.Remove(detail.Host)
                detail = nv
                If nv IsNot Nothing Then
                    nv.m_grid = Me
                    Dim h = nv.Host
                    h.Dock = DockStyle.Bottom
                    h.Height = Math.Max(60, Height * 2 \ 5)
                    Controls.Add(h)
                    h.SendToBack()
                End If
                splitter.Visible = nv IsNot Nothing
            End If
            If nv IsNot Nothing Then nv.SetSource(Nothing, mv.GetDataRow(mv.FocusedRowHandle), rel)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If detail IsNot Nothing Then detail.Host.Height = Math.Max(60, Height * 2 \ 5)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            m_main?.FocusView()
        End Sub

        Public Shadows Function Focus() As Boolean
            Return If(m_main Is Nothing, MyBase.Focus(), m_main.FocusView())
        End Function

        Friend Sub RaiseViewClick(e As EventArgs)
            OnClick(e)
        End Sub
        Friend Sub RaiseViewDoubleClick(e As EventArgs)
            OnDoubleClick(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Friend Col As GridColumn
        Private ed As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowMove As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowEdit As Boolean
            Get
                Return ed
            End Get
            Set(value As Boolean)
                ed = value : Col?.Changed(False)
            End Set
        End Property
    End Class

    Public Class OptionsColumnFilter
        Friend Col As GridColumn
        Private af As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowAutoFilter As Boolean
            Get
                Return af
            End Get
            Set(value As Boolean)
                af = value : Col?.Changed(False)
            End Set
        End Property
    End Class

    ' Assigning ColumnFilterInfo.Empty to a column clears its filter.
    Public Class ColumnFilterInfo
        Public Shared ReadOnly Property Empty As New ColumnFilterInfo
    End Class

    Public Class GridColumnSortInfo
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As DevExpress.Data.ColumnSortOrder
        Public Sub New(column As GridColumn, sortOrder As DevExpress.Data.ColumnSortOrder)
            Me.Column = column : Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits Collection(Of GridColumnSortInfo)
        Public Sub AddRange(infos As GridColumnSortInfo())
            For Each i In infos
                Add(i) : i.Column.SortOrder = i.SortOrder
            Next
        End Sub
    End Class

    ' A column of a GridView, bound to FieldName. VisibleIndex -1 hides it.
    Public Class GridColumn
        Inherits Component
        Friend View As GridView
        Friend visIdx As Integer = -1
        Friend FilterText As String = ""
        Friend sortOrd As DevExpress.Data.ColumnSortOrder
        Private m_field As String = "", m_caption As String = "", m_width As Integer = 75, m_min As Integer = 10
        Private m_edit As RepositoryItem
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property FilterMode As ColumnFilterMode
        Public Property ImageIndex As Integer = -1
        Public Property ImageAlignment As StringAlignment = StringAlignment.Near
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter

        Public Sub New()
            OptionsColumn.Col = Me : OptionsFilter.Col = Me
        End Sub

        Friend Sub Changed(structural As Boolean)
            View?.ColumnChanged(Me, structural)
        End Sub

        Public Property FieldName As String
            Get
                Return m_field
            End Get
            Set(value As String)
                m_field = If(value, "") : Changed(True)
            End Set
        End Property
        Public Property Caption As String
            Get
                Return m_caption
            End Get
            Set(value As String)
                m_caption = If(value, "") : Changed(False)
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return m_width
            End Get
            Set(value As Integer)
                m_width = Math.Max(value, 1) : Changed(False)
            End Set
        End Property
        Public Property MinWidth As Integer
            Get
                Return m_min
            End Get
            Set(value As Integer)
                m_min = value : Changed(False)
            End Set
        End Property
        Public Property ColumnEdit As RepositoryItem
            Get
                Return m_edit
            End Get
            Set(value As RepositoryItem)
                m_edit = value : Changed(True)
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return visIdx
            End Get
            Set(value As Integer)
                If View Is Nothing Then visIdx = value Else View.SetVisibleIndex(Me, value)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return visIdx >= 0
            End Get
            Set(value As Boolean)
                If value = (visIdx >= 0) Then Return
                If View Is Nothing Then
                    visIdx = If(value, 9999, -1)
                Else
                    View.SetVisibleIndex(Me, If(value, Integer.MaxValue, -1))
                End If
            End Set
        End Property

        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
            Get
                Return sortOrd
            End Get
            Set(value As DevExpress.Data.ColumnSortOrder)
                If View Is Nothing Then sortOrd = value Else View.SortBy(Me, value)
            End Set
        End Property

        Public Property FilterInfo As ColumnFilterInfo
            Get
                Return ColumnFilterInfo.Empty
            End Get
            Set(value As ColumnFilterInfo)
                ClearFilter()
            End Set
        End Property
        Public Sub ClearFilter()
            If FilterText = "" Then Return
            FilterText = ""
            View?.FilterChanged(Me)
        End Sub

        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                Return If(View Is Nothing, -1, View.Columns.IndexOf(Me))
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return m_caption
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        Friend View As GridView
        Private batch As Boolean

        ' The column bound to fieldName, matched case-sensitively, or Nothing.
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property
        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            For Each c In Me
                If c.FieldName = fieldName Then Return c
            Next
            Return Nothing
        End Function
        Public Sub AddRange(cols As GridColumn())
            batch = True
            For Each c In cols : Add(c) : Next
            batch = False
            View?.ColumnsChanged()
        End Sub
        Public Function AddField(fieldName As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = fieldName, .Caption = fieldName}
            Add(c)
            Return c
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = View
            If Not batch Then View?.ColumnsChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Item(index).View = Nothing
            MyBase.RemoveItem(index)
            View?.ColumnsChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each c In Me : c.View = Nothing : Next
            MyBase.ClearItems()
            If Not batch Then View?.ColumnsChanged()
        End Sub
        Friend Sub ReplaceAll(cols As IEnumerable(Of GridColumn))
            batch = True
            Clear()
            For Each c In cols : Add(c) : Next
            batch = False
            View?.ColumnsChanged()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public Enum GridHitTest
        None
        Column
        ColumnEdge
        ColumnButton
        RowIndicator
        RowCell
        EmptyRow
        FilterPanel
        VScrollBar
        HScrollBar
    End Enum

    Public Class GridHitInfo
        Public Property HitTest As GridHitTest
        Public Property RowHandle As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Public ReadOnly Property InRow As Boolean
            Get
                Return HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator
            End Get
        End Property
        Public ReadOnly Property InRowCell As Boolean
            Get
                Return HitTest = GridHitTest.RowCell
            End Get
        End Property
        Public ReadOnly Property InColumn As Boolean
            Get
                Return HitTest = GridHitTest.Column
            End Get
        End Property
    End Class
End Namespace
