' Stand-in for DevExpress.XtraBars: BarManager, bars, bar items, popup menus and popup containers,
' built on WinForms ToolStrip/MenuStrip/StatusStrip/ContextMenuStrip/ToolStripDropDown.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraBars
    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
        CheckDropDown
    End Enum
    <Flags> Public Enum BarCanDockStyle
        None = 0
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum
    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum
    Public Enum BarItemCaptionAlignment
        Bottom
        Left
        Right
        Top
    End Enum
    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum
    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum
    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum
    <Flags> Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
        Width = 4
        Glyph = 8
    End Enum
    Public Enum BarStaticItemSize
        None
        Content
        Spring
    End Enum

    ' Collection with AddRange and an optional hook run on each added element.
    Public Class BarList(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Friend OnAdd As Action(Of T)
        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items : Add(i) : Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            If OnAdd IsNot Nothing Then OnAdd(item)
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item : Me.Link = link
        End Sub
    End Class

    Public Class BarShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public Overrides Function ToString() As String
            Return TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(Key)
        End Function
    End Class

    Public Class BarManagerCategory
        Public Property Name As String
        Public Property Guid As Guid
        Public Sub New(name As String, guid As Guid)
            Me.Name = name : Me.Guid = guid
        End Sub
    End Class

    ' Designer record of one link: which item, where a group starts, and per-link overrides.
    Public Class LinkPersistInfo
        Public Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Property UserDefine As BarLinkUserDefines
        Public Property UserCaption As String = ""
        Public Property UserPaintStyle As BarItemPaintStyle
        Public Property UserWidth As Integer
        Public Property Visible As Boolean = True
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.New(userDefine, item, "", False, True, True, 0, 0, paintStyle)
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String)
            Me.New(userDefine, item, caption, False, True, True, 0, 0, BarItemPaintStyle.Standard)
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, mostRecentlyUsed As Boolean, visible As Boolean, width As Integer)
            Me.New(userDefine, item, caption, beginGroup, mostRecentlyUsed, visible, width, 0, BarItemPaintStyle.Standard)
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, mostRecentlyUsed As Boolean, visible As Boolean, width As Integer, imageIndex As Integer, paintStyle As BarItemPaintStyle)
            Me.Item = item : Me.UserDefine = userDefine : UserCaption = caption : Me.BeginGroup = beginGroup
            Me.Visible = visible : UserWidth = width : UserPaintStyle = paintStyle
        End Sub
    End Class

    ' One shown occurrence of an item (a toolbar button, a menu entry...).
    Public Class BarItemLink
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Info As LinkPersistInfo
        Friend Element As ToolStripItem, Separator As ToolStripSeparator
        Friend InMenu, InStatus As Boolean
        Friend Owner As List(Of BarItemLink)
        Friend Sub New(item As BarItem, info As LinkPersistInfo, inMenu As Boolean, owner As List(Of BarItemLink))
            Me.Item = item : Me.Info = info : Me.InMenu = inMenu : Me.Owner = owner
        End Sub
        Private Function Has(f As BarLinkUserDefines) As Boolean
            Return Info IsNot Nothing AndAlso (Info.UserDefine And f) <> 0
        End Function
        Public ReadOnly Property Caption As String
            Get
                Return If(Has(BarLinkUserDefines.Caption), Info.UserCaption, Item.Caption)
            End Get
        End Property
        Public ReadOnly Property PaintStyle As BarItemPaintStyle
            Get
                Return If(Has(BarLinkUserDefines.PaintStyle), Info.UserPaintStyle, Item.PaintStyle)
            End Get
        End Property
        Public ReadOnly Property Width As Integer
            Get
                Return If(Has(BarLinkUserDefines.Width), Info.UserWidth, 0)
            End Get
        End Property
        Public ReadOnly Property BeginGroup As Boolean
            Get
                Return Info IsNot Nothing AndAlso Info.BeginGroup
            End Get
        End Property
    End Class

    Public Class BarItem
        Inherits Component
        Private m_caption As String = "", m_hint As String = "", m_enabled As Boolean = True
        Private m_vis As BarItemVisibility, m_glyph As Image, m_index As Integer = -1, m_paint As BarItemPaintStyle
        Friend ReadOnly Links As New List(Of BarItemLink)
        Public Property Manager As BarManager
        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property Description As String = ""
        Public Property CategoryGuid As Guid
        Public Property GlyphDisabled As Image
        Public Property LargeImageIndex As Integer = -1
        Public Property ItemShortcut As BarShortcut
        Public Property Alignment As BarItemLinkAlignment
        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return m_caption
            End Get
            Set(value As String)
                m_caption = value : UpdateLinks()
            End Set
        End Property
        Public Property Hint As String
            Get
                Return m_hint
            End Get
            Set(value As String)
                m_hint = value : UpdateLinks()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return m_enabled
            End Get
            Set(value As Boolean)
                m_enabled = value : UpdateLinks()
            End Set
        End Property
        Public Property Visibility As BarItemVisibility
            Get
                Return m_vis
            End Get
            Set(value As BarItemVisibility)
                m_vis = value : UpdateLinks()
            End Set
        End Property
        Public Property Glyph As Image
            Get
                Return m_glyph
            End Get
            Set(value As Image)
                m_glyph = value : UpdateLinks()
            End Set
        End Property
        Public Property ImageIndex As Integer
            Get
                Return m_index
            End Get
            Set(value As Integer)
                m_index = value : UpdateLinks()
            End Set
        End Property
        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return m_paint
            End Get
            Set(value As BarItemPaintStyle)
                m_paint = value : UpdateLinks()
            End Set
        End Property

        ' Glyph, or the manager's Images(ImageIndex).
        Public Overridable Function GetGlyph() As Image
            If m_glyph IsNot Nothing OrElse m_index < 0 OrElse Manager Is Nothing Then Return m_glyph
            Return BarManager.GetImage(Manager.Images, m_index)
        End Function

        Public Sub UpdateLinks()
            For Each l In Links.ToArray() : UpdateLink(l) : Next
        End Sub

        ' Makes the WinForms element that shows this item on a toolbar or in a menu; wires its click.
        Protected Friend Overridable Function CreateElement(link As BarItemLink) As ToolStripItem
            Dim el As ToolStripItem = If(link.InMenu, CType(New ToolStripMenuItem, ToolStripItem), New ToolStripButton)
            AddHandler el.Click, Sub() OnClick(link)
            Return el
        End Function

        ' Shows the item's current state on one of its elements.
        Protected Friend Overridable Sub UpdateLink(link As BarItemLink)
            Dim el = link.Element
            el.Enabled = m_enabled
            el.Available = m_vis <> BarItemVisibility.Never AndAlso (link.Info Is Nothing OrElse link.Info.Visible)
            If link.Separator IsNot Nothing Then link.Separator.Available = el.Available
            el.Alignment = If(Alignment = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            Dim cap = link.Caption
            el.ToolTipText = If(m_hint <> "", m_hint, cap.Replace("&", ""))
            If TypeOf el Is ToolStripControlHost Then Return
            el.Text = cap
            Dim img = GetGlyph()
            el.Image = img
            If img Is Nothing Then
                el.DisplayStyle = ToolStripItemDisplayStyle.Text
            ElseIf link.InMenu OrElse ShowsCaption(link) Then
                el.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                el.DisplayStyle = ToolStripItemDisplayStyle.Image
            End If
            Dim mi = TryCast(el, ToolStripMenuItem)
            If mi IsNot Nothing AndAlso ItemShortcut IsNot Nothing Then mi.ShortcutKeyDisplayString = ItemShortcut.ToString()
        End Sub
        Protected Overridable Function ShowsCaption(link As BarItemLink) As Boolean
            Return link.PaintStyle = BarItemPaintStyle.CaptionGlyph
        End Function

        Friend Shared Sub SetChecked(el As ToolStripItem, value As Boolean)
            If TypeOf el Is ToolStripButton Then DirectCast(el, ToolStripButton).Checked = value
            If TypeOf el Is ToolStripMenuItem Then DirectCast(el, ToolStripMenuItem).Checked = value
        End Sub

        ' A click on one of the item's elements (link is Nothing for PerformClick and shortcuts).
        Protected Friend Overridable Sub OnClick(link As BarItemLink)
            Dim e As New ItemClickEventArgs(Me, link)
            RaiseEvent ItemClick(Me, e)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(e)
        End Sub
        Public Sub PerformClick()
            OnClick(Nothing)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Private m_down As Boolean
        Public Property ButtonStyle As BarButtonStyle
        Public Property ActAsDropDown As Boolean
        Public Property DropDownControl As Object
        Public Property Down As Boolean
            Get
                Return m_down
            End Get
            Set(value As Boolean)
                m_down = value : UpdateLinks()
            End Set
        End Property

        Protected Friend Overrides Function CreateElement(link As BarItemLink) As ToolStripItem
            Dim dd = If(ButtonStyle = BarButtonStyle.DropDown OrElse ButtonStyle = BarButtonStyle.CheckDropDown, BarManager.DropDownOf(DropDownControl), Nothing)
            If dd Is Nothing Then Return MyBase.CreateElement(link)
            Dim el As ToolStripDropDownItem
            If link.InMenu Then
                el = New ToolStripMenuItem
                If Not ActAsDropDown Then AddHandler el.Click, Sub() OnClick(link)
            ElseIf ActAsDropDown Then
                el = New ToolStripDropDownButton
            Else
                el = New ToolStripSplitButton
                AddHandler DirectCast(el, ToolStripSplitButton).ButtonClick, Sub() OnClick(link)
            End If
            el.DropDown = dd
            Return el
        End Function
        Protected Friend Overrides Sub UpdateLink(link As BarItemLink)
            MyBase.UpdateLink(link)
            SetChecked(link.Element, m_down)
        End Sub
        Protected Friend Overrides Sub OnClick(link As BarItemLink)
            If ButtonStyle = BarButtonStyle.Check OrElse ButtonStyle = BarButtonStyle.CheckDropDown Then Down = Not m_down
            MyBase.OnClick(link)
        End Sub
    End Class

    Public Class BarLargeButtonItem
        Inherits BarButtonItem
        Public Property CaptionAlignment As BarItemCaptionAlignment = BarItemCaptionAlignment.Bottom
        Protected Overrides Function ShowsCaption(link As BarItemLink) As Boolean
            Return link.PaintStyle <> BarItemPaintStyle.CaptionInMenu
        End Function
        Protected Friend Overrides Sub UpdateLink(link As BarItemLink)
            MyBase.UpdateLink(link)
            If Not link.InMenu Then link.Element.TextImageRelation = If(CaptionAlignment = BarItemCaptionAlignment.Top, TextImageRelation.TextAboveImage, TextImageRelation.ImageAboveText)
        End Sub
    End Class

    Public Class BarCheckItem
        Inherits BarItem
        Private m_checked As Boolean
        Public Event CheckedChanged As ItemClickEventHandler
        Public Property Checked As Boolean
            Get
                Return m_checked
            End Get
            Set(value As Boolean)
                If value = m_checked Then Return
                m_checked = value : UpdateLinks()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, Nothing))
            End Set
        End Property
        Protected Friend Overrides Sub UpdateLink(link As BarItemLink)
            MyBase.UpdateLink(link)
            SetChecked(link.Element, m_checked)
        End Sub
        Protected Friend Overrides Sub OnClick(link As BarItemLink)
            Checked = Not m_checked
            MyBase.OnClick(link)
        End Sub
    End Class

    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New BarList(Of LinkPersistInfo)
        Protected Friend Overrides Function CreateElement(link As BarItemLink) As ToolStripItem
            Dim el As ToolStripDropDownItem = If(link.InMenu, CType(New ToolStripMenuItem, ToolStripDropDownItem), New ToolStripDropDownButton)
            BarManager.AddLinks(el.DropDownItems, LinksPersistInfo, True, link.Owner)
            AddHandler el.Click, Sub() OnClick(link)
            Return el
        End Function
        Protected Overrides Function ShowsCaption(link As BarItemLink) As Boolean
            Return True
        End Function
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Public Property Width As Integer
        Public Property TextAlignment As StringAlignment = StringAlignment.Near
        Protected Friend Overrides Function CreateElement(link As BarItemLink) As ToolStripItem
            Dim el As ToolStripLabel = If(link.InStatus AndAlso AutoSize = BarStaticItemSize.Spring, New SpringLabel, New ToolStripLabel)
            AddHandler el.Click, Sub() OnClick(link)
            Return el
        End Function
        Protected Overrides Function ShowsCaption(link As BarItemLink) As Boolean
            Return True
        End Function
        Protected Friend Overrides Sub UpdateLink(link As BarItemLink)
            MyBase.UpdateLink(link)
            Dim el = link.Element
            el.TextAlign = If(TextAlignment = StringAlignment.Near, ContentAlignment.MiddleLeft, If(TextAlignment = StringAlignment.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight))
            Dim w = If(link.Width > 0, link.Width, Width)
            If AutoSize = BarStaticItemSize.None AndAlso w > 0 Then el.AutoSize = False : el.Width = w
        End Sub
    End Class

    ' Status label taking the width the other items leave (done by hand: Mono's StatusStrip ignores Spring).
    Friend Class SpringLabel
        Inherits ToolStripStatusLabel
        Public Overrides Function GetPreferredSize(constrainingSize As Size) As Size
            Dim b = MyBase.GetPreferredSize(constrainingSize)
            If Owner Is Nothing Then Return b
            Dim w = Owner.DisplayRectangle.Width - Margin.Horizontal
            For Each i As ToolStripItem In Owner.Items
                If i IsNot Me AndAlso i.Available Then w -= i.GetPreferredSize(constrainingSize).Width + i.Margin.Horizontal
            Next
            Return New Size(Math.Max(w, b.Width), b.Height)
        End Function
    End Class

    ' Control host keeping its set size (Mono asks the hosted control, which has no preferred size).
    Friend Class BarHost
        Inherits ToolStripControlHost
        Public Sub New(c As Control)
            MyBase.New(c)
            AutoSize = False
        End Sub
        Public Overrides Function GetPreferredSize(constrainingSize As Size) As Size
            Return Size
        End Function
    End Class

    ' An editor (made from the repository item in Edit) hosted on a bar.
    Public Class BarEditItem
        Inherits BarItem
        Private m_edit As RepositoryItem, m_value As Object, m_width As Integer = 100
        Public Property Edit As RepositoryItem
            Get
                Return m_edit
            End Get
            Set(value As RepositoryItem)
                m_edit = value
                For Each l In Links : SetEditor(l) : Next
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return m_value
            End Get
            Set(value As Object)
                m_value = value
                For Each l In Links
                    Dim ed = Editor(l)
                    If ed IsNot Nothing Then ed.EditValue = value
                Next
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return m_width
            End Get
            Set(value As Integer)
                m_width = value : UpdateLinks()
            End Set
        End Property
        Private Function Editor(l As BarItemLink) As BaseEdit
            Dim p = DirectCast(l.Element, ToolStripControlHost).Control
            Return If(p.Controls.Count > 0, TryCast(p.Controls(0), BaseEdit), Nothing)
        End Function
        Private Sub SetEditor(l As BarItemLink)
            Dim p = DirectCast(l.Element, ToolStripControlHost).Control
            Do While p.Controls.Count > 0 : p.Controls(0).Dispose() : Loop
            If m_edit Is Nothing Then Return
            Dim ed = m_edit.CreateEditor()
            ed.Dock = DockStyle.Fill
            ed.EditValue = m_value
            AddHandler ed.EditValueChanged, Sub() m_value = ed.EditValue
            p.Controls.Add(ed)
        End Sub
        Protected Friend Overrides Function CreateElement(link As BarItemLink) As ToolStripItem
            link.Element = New BarHost(New Panel With {.Height = 20})
            SetEditor(link)
            Return link.Element
        End Function
        Protected Friend Overrides Sub UpdateLink(link As BarItemLink)
            MyBase.UpdateLink(link)
            link.Element.Size = New Size(If(link.Width > 0, link.Width, m_width), 20)
        End Sub
        Public Sub Refresh()
            For Each l In Links : l.Element.Invalidate() : DirectCast(l.Element, ToolStripControlHost).Control.Refresh() : Next
        End Sub
    End Class

    ' Menu entry listing the manager's bars; clicking one shows or hides it.
    Public Class BarToolbarsListItem
        Inherits BarItem
        Protected Friend Overrides Function CreateElement(link As BarItemLink) As ToolStripItem
            Dim el As ToolStripDropDownItem = If(link.InMenu, CType(New ToolStripMenuItem, ToolStripDropDownItem), New ToolStripDropDownButton)
            el.DropDownItems.Add("")
            AddHandler el.DropDownOpening, Sub()
                                               el.DropDownItems.Clear()
                                               If Manager Is Nothing Then Return
                                               For Each b In Manager.Bars
                                                   Dim mi As New ToolStripMenuItem(If(b.Text <> "", b.Text, b.BarName)) With {.Checked = b.Visible}
                                                   AddHandler mi.Click, Sub() b.Visible = Not b.Visible
                                                   el.DropDownItems.Add(mi)
                                               Next
                                           End Sub
            Return el
        End Function
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ' A toolbar (or the manager's main menu / status bar), shown as a ToolStrip in a BarDockControl.
    Public Class Bar
        Private m_visible As Boolean = True
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property FloatLocation As Point
        Public Property FloatSize As Size
        Public Property Manager As BarManager
        Public ReadOnly Property LinksPersistInfo As New BarList(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property Links As New List(Of BarItemLink)
        Public Property Strip As ToolStrip

        Public Property Visible As Boolean
            Get
                Return m_visible
            End Get
            Set(value As Boolean)
                m_visible = value
                If Strip Is Nothing Then Return
                Strip.Visible = value
                Dim d = TryCast(Strip.Parent, BarDockControl)
                If d IsNot Nothing Then d.Arrange()
            End Set
        End Property

        Protected Friend Overridable Function CreateStrip() As ToolStrip
            Dim m = Manager, ts As ToolStrip
            If Me Is m.StatusBar Then
                ts = New StatusStrip With {.SizingGrip = False}
            ElseIf Me Is m.MainMenu Then
                ts = New MenuStrip
            Else
                ts = New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
                If DockStyle = BarDockStyle.Left OrElse DockStyle = BarDockStyle.Right Then
                    ts.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                ElseIf OptionsBar.MultiLine Then
                    ts.LayoutStyle = ToolStripLayoutStyle.Flow
                End If
            End If
            ts.Text = Text : ts.Tag = Me : ts.Visible = m_visible
            BarManager.AddLinks(ts.Items, LinksPersistInfo, Me Is m.MainMenu, Links, TypeOf ts Is StatusStrip)
            Return ts
        End Function
    End Class

    ' The strip along one side of the host that holds the bars docked there (order in
    ' BarManager.DockControls: top, bottom, left, right). Its size follows the visible bars.
    Public Class BarDockControl
        Inherits Control
        Friend Sub AddBar(b As Bar)
            Dim ts = b.Strip
            If ts.Parent Is Me Then Return
            ts.Dock = If(Dock = DockStyle.Left OrElse Dock = DockStyle.Right, DockStyle.Left, DockStyle.Top)
            Controls.Add(ts)
            ts.BringToFront()
            AddHandler ts.SizeChanged, Sub() Arrange()
        End Sub
        Friend Sub Arrange()
            Dim n = 0, horz = Dock <> DockStyle.Left AndAlso Dock <> DockStyle.Right
            For Each c As Control In Controls
                Dim b = TryCast(c.Tag, Bar)
                If b IsNot Nothing AndAlso b.Visible Then n += If(horz, c.Height, c.Width)
            Next
            If horz Then Height = n Else Width = n
            Visible = n > 0
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize, IMessageFilter
        Private initCount As Integer, filtering As Boolean
        Public Property AllowCustomization As Boolean = True
        Public Property AllowMoveBarOnToolbar As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True
        Public ReadOnly Property Bars As New BarList(Of Bar)
        Public ReadOnly Property Items As New BarList(Of BarItem)
        Public ReadOnly Property Categories As New BarList(Of BarManagerCategory)
        Public ReadOnly Property DockControls As New BarList(Of BarDockControl)
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public Property DockManager As Docking.DockManager
        Public Property Form As Control
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property MaxItemId As Integer
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            Bars.OnAdd = Sub(b) b.Manager = Me
            Items.OnAdd = Sub(i) i.Manager = Me
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Friend Sub RaiseItemClick(e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        ' Shows the menu on a right click in the control.
        Public Sub SetPopupContextMenu(control As Control, menu As PopupMenu)
            control.ContextMenuStrip = menu.GetMenu()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initCount -= 1
            If initCount <= 0 Then BuildBars()
        End Sub

        ' Puts every bar on its dock control as a strip of item elements (after the designer code).
        Public Overridable Sub BuildBars()
            If Form Is Nothing Then Return
            Dim sides = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}
            For i = 0 To 3
                If i >= DockControls.Count Then DockControls.Add(New BarDockControl) : Form.Controls.Add(DockControls(i))
                DockControls(i).Dock = sides(i)
            Next
            For Each b In Bars.OrderBy(Function(x) x.DockRow).ThenBy(Function(x) x.DockCol)
                If b.Strip Is Nothing Then b.Strip = b.CreateStrip()
                Dim k = Array.IndexOf({BarDockStyle.Top, BarDockStyle.Bottom, BarDockStyle.Left, BarDockStyle.Right}, b.DockStyle)
                DockControls(Math.Max(0, k)).AddBar(b)
            Next
            For Each d In DockControls : d.Arrange() : Next
            If Not filtering AndAlso Items.Any(Function(x) x.ItemShortcut IsNot Nothing) Then
                filtering = True
                Application.AddMessageFilter(Me)
            End If
        End Sub

        ' Item shortcuts: a key pressed anywhere inside the host clicks the item.
        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If (m.Msg <> &H100 AndAlso m.Msg <> &H104) OrElse Form Is Nothing Then Return False
            Dim c = Control.FromChildHandle(m.HWnd)
            Do While c IsNot Nothing AndAlso c IsNot Form : c = c.Parent : Loop
            If c Is Nothing OrElse Not Form.Enabled Then Return False
            Dim k = CType(m.WParam.ToInt32() And &HFFFF, Keys) Or Control.ModifierKeys
            For Each it In Items
                If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = k AndAlso it.Enabled AndAlso it.Visibility <> BarItemVisibility.Never Then
                    it.PerformClick()
                    Return True
                End If
            Next
            Return False
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If filtering Then Application.RemoveMessageFilter(Me) : filtering = False
            MyBase.Dispose(disposing)
        End Sub

        Friend Shared Function GetImage(list As Object, index As Integer) As Image
            If index < 0 Then Return Nothing
            If TypeOf list Is ImageCollection Then Return DirectCast(list, ImageCollection).Images(index)
            Dim il = TryCast(list, ImageList)
            Return If(il IsNot Nothing AndAlso index < il.Images.Count, il.Images(index), Nothing)
        End Function

        Friend Shared Function DropDownOf(c As Object) As ToolStripDropDown
            If TypeOf c Is PopupMenu Then Return DirectCast(c, PopupMenu).GetMenu()
            If TypeOf c Is PopupControlContainer Then Return DirectCast(c, PopupControlContainer).GetDropDown()
            Return Nothing
        End Function

        ' Adds one element per link (with a separator where a group begins), recording the links.
        Friend Shared Sub AddLinks(target As ToolStripItemCollection, infos As IEnumerable(Of LinkPersistInfo), inMenu As Boolean, owner As List(Of BarItemLink), Optional status As Boolean = False)
            For Each info In infos
                If info.Item Is Nothing Then Continue For
                Dim l As New BarItemLink(info.Item, info, inMenu, owner) With {.InStatus = status}
                l.Element = info.Item.CreateElement(l)
                If Not inMenu Then l.Element.ImageScaling = ToolStripItemImageScaling.None
                If info.BeginGroup AndAlso target.Count > 0 Then l.Separator = New ToolStripSeparator : target.Add(l.Separator)
                target.Add(l.Element)
                owner.Add(l)
                info.Item.Links.Add(l)
                info.Item.UpdateLink(l)
            Next
        End Sub
    End Class

    ' Context menu of item links, shown with ShowPopup or as an item's DropDownControl.
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Private menu As ContextMenuStrip, built As Integer = -1
        Private ReadOnly links As New List(Of BarItemLink)
        Public Property Manager As BarManager
        Public Property Name As String = ""
        Public ReadOnly Property LinksPersistInfo As New BarList(Of LinkPersistInfo)
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Function GetMenu() As ContextMenuStrip
            If menu Is Nothing Then
                menu = New ContextMenuStrip
                AddHandler menu.Opening, Sub(s, e)
                                             EnsureBuilt()
                                             e.Cancel = menu.Items.Count = 0
                                         End Sub
            End If
            EnsureBuilt()
            Return menu
        End Function
        Private Sub EnsureBuilt()
            If menu Is Nothing OrElse built = LinksPersistInfo.Count Then Return
            For Each l In links : l.Item.Links.Remove(l) : Next
            links.Clear() : menu.Items.Clear()
            BarManager.AddLinks(menu.Items, LinksPersistInfo, True, links)
            built = LinksPersistInfo.Count
        End Sub

        ' Opens the menu at a point in screen coordinates.
        Public Sub ShowPopup(pt As Point)
            GetMenu().Show(pt)
        End Sub
        Public Sub ShowPopup(manager As BarManager, pt As Point)
            Me.Manager = manager
            ShowPopup(pt)
        End Sub
        Public Sub HidePopup()
            If menu IsNot Nothing Then menu.Close()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso menu IsNot Nothing Then menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' A panel of any controls that drops down under the bar item whose DropDownControl it is.
    Public Class PopupControlContainer
        Inherits Panel
        Implements ISupportInitialize
        Private dd As ToolStripDropDown, bs As BorderStyles
        Public Property Manager As BarManager
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return bs
            End Get
            Set(value As BorderStyles)
                bs = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Function GetDropDown() As ToolStripDropDown
            If dd Is Nothing Then
                If Parent IsNot Nothing Then Parent.Controls.Remove(Me)
                Visible = True
                Dim host As New BarHost(Me) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .Size = Size}
                dd = New ToolStripDropDown With {.Padding = Padding.Empty}
                dd.Items.Add(host)
                AddHandler dd.Opening, Sub() host.Size = Size
            End If
            Return dd
        End Function
        Public Sub ShowPopup(pt As Point)
            GetDropDown().Show(pt)
        End Sub
        Public Sub HidePopup()
            If dd IsNot Nothing Then dd.Close()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
