' Stand-in for DevExpress.XtraNavBar: a navigation bar control drawn by hand (group headers with their
' item links), plus the view-info/painter base classes that custom views override (kept as shells).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Skins
Imports DevExpress.XtraNavBar.ViewInfo

Namespace DevExpress.XtraNavBar
    Public Enum NavBarViewKind
        [Default]
        ExplorerBar
        SideBar
        NavigationPane
        Skin
    End Enum

    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

    Public Class NavBarLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property Link As NavBarItemLink
        Public Sub New(link As NavBarItemLink)
            Me.Link = link
        End Sub
    End Class

    Public Class NavBarList(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Friend Changed As Action
        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items : Add(i) : Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            If Changed IsNot Nothing Then Changed()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

    Public Class NavBarItem
        Inherits Component
        Private m_caption As String = "", m_visible As Boolean = True
        Friend Owner As NavBarControl
        Public Property Name As String = ""
        Public Property CanDrag As Boolean = True
        Public Property SmallImageIndex As Integer = -1
        Public Property SmallImage As Image
        Public Property LargeImage As Image
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Event LinkClicked As NavBarLinkEventHandler
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Changed()
        End Sub
        Public Property Caption As String
            Get
                Return m_caption
            End Get
            Set(value As String)
                m_caption = value : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return m_visible
            End Get
            Set(value As Boolean)
                m_visible = value : Changed()
            End Set
        End Property
        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
        Friend Sub RaiseLinkClicked(e As NavBarLinkEventArgs)
            RaiseEvent LinkClicked(Me, e)
        End Sub
    End Class

    Public Class NavBarItemLink
        Public ReadOnly Property Item As NavBarItem
        Public Property Group As NavBarGroup
        Public Sub New(item As NavBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
    End Class

    Public Class NavBarGroup
        Inherits Component
        Private m_caption As String = "", m_expanded As Boolean, m_sel As Integer = -1
        Friend Owner As NavBarControl
        Public Property Name As String = ""
        Public Property NavigationPaneVisible As Boolean = True
        Public ReadOnly Property ItemLinks As New NavBarList(Of NavBarItemLink)
        Public Sub New()
            ItemLinks.Changed = Sub()
                                    For Each l In ItemLinks : l.Group = Me : Next
                                    Changed()
                                End Sub
        End Sub
        Public Property Caption As String
            Get
                Return m_caption
            End Get
            Set(value As String)
                m_caption = value : Changed()
            End Set
        End Property
        Public Property Expanded As Boolean
            Get
                Return m_expanded
            End Get
            Set(value As Boolean)
                m_expanded = value : Changed()
            End Set
        End Property
        ' Index in ItemLinks of the highlighted link (-1 or out of range: none).
        Public Property SelectedLinkIndex As Integer
            Get
                Return m_sel
            End Get
            Set(value As Integer)
                m_sel = value : Changed()
            End Set
        End Property
        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ' Groups stacked from the top, each a caption header followed (when Expanded) by its visible
    ' links: small image and caption. A click on a header toggles the group; a click on a link
    ' selects it and raises LinkClicked on the item and on the control.
    Public Class NavBarControl
        Inherits Control
        Implements ISupportInitialize, ISkinProvider
        Private Const HeaderH = 26, LinkH = 24
        Private m_active As NavBarGroup, m_view As BaseViewInfoRegistrator, hot As Object
        Public ReadOnly Property Groups As New NavBarList(Of NavBarGroup)
        Public ReadOnly Property Items As New NavBarList(Of NavBarItem)
        Public Property AllowSelectedLink As Boolean
        Public Property NavigationPaneGroupClientHeight As Integer
        Public Property PaintStyleKind As NavBarViewKind
        Public Property SmallImages As Object
        Private m_info As NavBarViewInfo
        Public Event LinkClicked As NavBarLinkEventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Groups.Changed = Sub() Relink()
            Items.Changed = Sub() Relink()
            BackColor = SystemColors.Window
        End Sub
        Private Sub Relink()
            For Each g In Groups
                g.Owner = Me
                For Each l In g.ItemLinks : l.Item.Owner = Me : Next
            Next
            For Each i In Items : i.Owner = Me : Next
            Invalidate()
        End Sub

        Public ReadOnly Property SkinName As String Implements ISkinProvider.SkinName
            Get
                Return ""
            End Get
        End Property

        Public Property ActiveGroup As NavBarGroup
            Get
                Return If(m_active, Groups.FirstOrDefault())
            End Get
            Set(value As NavBarGroup)
                m_active = value : Invalidate()
            End Set
        End Property

        Public Property View As BaseViewInfoRegistrator
            Get
                Return m_view
            End Get
            Set(value As BaseViewInfoRegistrator)
                m_view = value
                m_info = If(value Is Nothing, Nothing, value.CreateViewInfo(Me))
                Invalidate()
            End Set
        End Property
        Public Sub ResetStyles()
            Invalidate()
        End Sub

        ' Layout: each header or visible link with its rectangle, top to bottom.
        Private Iterator Function Layout() As IEnumerable(Of KeyValuePair(Of Object, Rectangle))
            Dim y = 0
            For Each g In Groups
                Yield New KeyValuePair(Of Object, Rectangle)(g, New Rectangle(0, y, Width, HeaderH))
                y += HeaderH
                If Not g.Expanded Then Continue For
                For Each l In g.ItemLinks
                    If Not l.Item.Visible Then Continue For
                    Yield New KeyValuePair(Of Object, Rectangle)(l, New Rectangle(0, y, Width, LinkH))
                    y += LinkH
                Next
            Next
        End Function
        Private Function HitTest(pt As Point) As Object
            For Each p In Layout()
                If p.Value.Contains(pt) Then Return p.Key
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim gr = e.Graphics
            For Each p In Layout()
                Dim r = p.Value
                Dim g = TryCast(p.Key, NavBarGroup)
                If g IsNot Nothing Then
                    Using b As New Drawing2D.LinearGradientBrush(r, SystemColors.ControlLightLight, SystemColors.ControlDark, 90.0F)
                        gr.FillRectangle(b, r)
                    End Using
                    TextRenderer.DrawText(gr, g.Caption, New Font(Font, FontStyle.Bold), New Rectangle(r.X + 6, r.Y, r.Width - 6, r.Height), SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                    Continue For
                End If
                Dim l = DirectCast(p.Key, NavBarItemLink), it = l.Item
                Dim selected = AllowSelectedLink AndAlso l.Group IsNot Nothing AndAlso l.Group.SelectedLinkIndex >= 0 AndAlso l.Group.SelectedLinkIndex < l.Group.ItemLinks.Count AndAlso l.Group.ItemLinks(l.Group.SelectedLinkIndex) Is l
                If selected Then
                    gr.FillRectangle(SystemBrushes.Highlight, r)
                ElseIf hot Is l Then
                    gr.FillRectangle(SystemBrushes.ControlLight, r)
                End If
                Dim img = If(it.SmallImage, GetImage(SmallImages, it.SmallImageIndex))
                If img IsNot Nothing Then gr.DrawImage(img, r.X + 6, r.Y + (r.Height - 16) \ 2, 16, 16)
                Dim f = If(it.Appearance.HasFont, it.Appearance.Font, Font)
                Dim c = If(selected, SystemColors.HighlightText, If(it.Appearance.ForeColor.IsEmpty, ForeColor, it.Appearance.ForeColor))
                TextRenderer.DrawText(gr, it.Caption, f, New Rectangle(r.X + 28, r.Y, r.Width - 28, r.Height), c, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        Private Shared Function GetImage(list As Object, index As Integer) As Image
            If index < 0 Then Return Nothing
            If TypeOf list Is ImageCollection Then Return DirectCast(list, ImageCollection).Images(index)
            Dim il = TryCast(list, ImageList)
            Return If(il IsNot Nothing AndAlso index < il.Images.Count, il.Images(index), Nothing)
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim h = HitTest(e.Location)
            If h IsNot hot Then hot = h : Cursor = If(TypeOf h Is NavBarItemLink, Cursors.Hand, Cursors.Default) : Invalidate()
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            hot = Nothing : Invalidate()
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim h = HitTest(e.Location)
            Dim g = TryCast(h, NavBarGroup)
            If g IsNot Nothing Then g.Expanded = Not g.Expanded : ActiveGroup = g : Return
            Dim l = TryCast(h, NavBarItemLink)
            If l Is Nothing Then Return
            If AllowSelectedLink AndAlso l.Group IsNot Nothing Then l.Group.SelectedLinkIndex = l.Group.ItemLinks.IndexOf(l)
            Dim args As New NavBarLinkEventArgs(l)
            l.Item.RaiseLinkClicked(args)
            RaiseEvent LinkClicked(Me, args)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Relink()
        End Sub
    End Class
End Namespace

' View infos and painters: overridable shells so custom views compile and can be assigned to View.
Namespace DevExpress.XtraNavBar.ViewInfo
    Public Class BaseViewInfoRegistrator
        Public Overridable Function CreateViewInfo(navBar As NavBarControl) As NavBarViewInfo
            Return New NavBarViewInfo(navBar)
        End Function
    End Class

    Public Class NavBarViewInfo
        Public ReadOnly Property NavBar As NavBarControl
        Public Sub New(navBar As NavBarControl)
            Me.NavBar = navBar
        End Sub
    End Class

    Public Class NavigationPaneViewInfo
        Inherits NavBarViewInfo
        Private m_splitter As NavigationPaneSplitterPainter, m_overflow As NavigationPaneOverflowPanelPainter
        Public Sub New(navBar As NavBarControl)
            MyBase.New(navBar)
        End Sub
        Public ReadOnly Property SplitterPainter As NavigationPaneSplitterPainter
            Get
                If m_splitter Is Nothing Then m_splitter = CreateNavPaneSplitterPainter()
                Return m_splitter
            End Get
        End Property
        Public ReadOnly Property OverflowPanelPainter As NavigationPaneOverflowPanelPainter
            Get
                If m_overflow Is Nothing Then m_overflow = CreateNavPaneOverflowPanelPainter()
                Return m_overflow
            End Get
        End Property
        Protected Overridable Function CreateNavPaneSplitterPainter() As NavigationPaneSplitterPainter
            Return New NavigationPaneSplitterPainter
        End Function
        Protected Overridable Function CreateNavPaneOverflowPanelPainter() As NavigationPaneOverflowPanelPainter
            Return New NavigationPaneOverflowPanelPainter(NavBar)
        End Function
    End Class

    Public Class SkinNavigationPaneViewInfo
        Inherits NavigationPaneViewInfo
        Public Sub New(navBar As NavBarControl)
            MyBase.New(navBar)
        End Sub
        Protected Overrides Function CreateNavPaneSplitterPainter() As NavigationPaneSplitterPainter
            Return New SkinNavigationPaneSplitterPainter(NavBar)
        End Function
        Protected Overrides Function CreateNavPaneOverflowPanelPainter() As NavigationPaneOverflowPanelPainter
            Return New SkinNavigationPaneOverflowPanelPainter(NavBar)
        End Function
    End Class

    Public Class NavigationPaneViewInfoRegistrator
        Inherits BaseViewInfoRegistrator
        Public Overrides Function CreateViewInfo(navBar As NavBarControl) As NavBarViewInfo
            Return New NavigationPaneViewInfo(navBar)
        End Function
    End Class

    Public Class SkinNavigationPaneViewInfoRegistrator
        Inherits NavigationPaneViewInfoRegistrator
        Public Overrides Function CreateViewInfo(navBar As NavBarControl) As NavBarViewInfo
            Return New SkinNavigationPaneViewInfo(navBar)
        End Function
    End Class

    Public Class NavigationPaneSplitterPainter
        Inherits ObjectPainter
    End Class

    Public Class SkinNavigationPaneSplitterPainter
        Inherits NavigationPaneSplitterPainter
        Public ReadOnly Property Provider As ISkinProvider
        Public Sub New(provider As ISkinProvider)
            Me.Provider = provider
        End Sub
    End Class

    ' Buttons of the overflow panel (group buttons that did not fit).
    Public Class NavigationPaneOverflowPanelInfo
        Inherits ObjectInfoArgs
        Public ReadOnly Property Buttons As New List(Of ObjectInfoArgs)
    End Class

    Public Class NavigationPaneOverflowPanelPainter
        Inherits ObjectPainter
        Public ReadOnly Property NavBar As NavBarControl
        Public Sub New(navBar As NavBarControl)
            Me.NavBar = navBar
        End Sub
        ' One button per group shown in the navigation pane.
        Protected Overridable Sub CalcButtons(e As NavigationPaneOverflowPanelInfo)
            e.Buttons.Clear()
            For Each g In NavBar.Groups
                If g.NavigationPaneVisible Then e.Buttons.Add(New ObjectInfoArgs)
            Next
        End Sub
    End Class

    Public Class SkinNavigationPaneOverflowPanelPainter
        Inherits NavigationPaneOverflowPanelPainter
        Public Sub New(navBar As NavBarControl)
            MyBase.New(navBar)
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Drawing
    Public Class ObjectPainter
        Public Overridable Function CalcObjectMinBounds(e As ObjectInfoArgs) As Rectangle
            Return Rectangle.Empty
        End Function
    End Class
End Namespace
