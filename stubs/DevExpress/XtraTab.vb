' Stand-in for DevExpress.XtraTab: tab control and pages on WinForms TabControl/TabPage, with hideable pages
' (PageVisible), SelectedPageChanged and a close button (drawn "x" on the header, or middle-click) raising CloseButtonClick.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraTab
    <Flags>
    Public Enum TabButtons
        None = 0
        Prev = 1
        [Next] = 2
        Close = 4
        [Default] = 8
        Left = 16
        Right = 32
        Up = 64
        Down = 128
        DropDown = 256
    End Enum
    Public Enum TabButtonShowMode
        [Default]
        Always
        WhenNeeded
        Never
    End Enum

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property HeaderDisabled As New AppearanceObject
        Public ReadOnly Property HeaderHotTracked As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage : Me.Page = page
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Friend Owner As XtraTabControl
        Private vis As Boolean = True
        Private img As Image
        Public ReadOnly Property Appearance As New PageAppearance

        Public Property PageVisible As Boolean
            Get
                Return vis
            End Get
            Set(value As Boolean)
                vis = value
                Owner?.SyncPage(Me)
            End Set
        End Property
        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                Owner?.SyncImage(Me)
            End Set
        End Property
    End Class

    ' All pages of the control, visible or not; the WinForms strip shows the visible ones in this order.
    Public Class XtraTabPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of XtraTabPage)
        Private ReadOnly owner As XtraTabControl
        Friend Sub New(owner As XtraTabControl)
            Me.owner = owner
        End Sub
        Public Sub AddRange(pages As XtraTabPage())
            For Each p In pages : Add(p) : Next
        End Sub
        Public Overloads Function Add(text As String) As XtraTabPage
            Dim p As New XtraTabPage With {.Text = text}
            Add(p)
            Return p
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            If Contains(item) Then Return
            MyBase.InsertItem(index, item)
            item.Owner = owner
            owner.SyncImage(item)
            owner.SyncPage(item)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim p = Item(index)
            MyBase.RemoveItem(index)
            p.Owner = Nothing
            owner.SyncPage(p)
        End Sub
        Protected Overrides Sub ClearItems()
            While Count > 0 : RemoveAt(Count - 1) : End While
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As XtraTabPage)
            RemoveAt(index) : Insert(index, item)
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private prev As XtraTabPage
        Private pendingSel As XtraTabPage
        Private buttons As TabButtons = TabButtons.Default
        Private syncing As Boolean
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearancePage As New PageAppearance
        Public Property BorderStyle As BorderStyles
        Public Property HeaderAutoFill As DefaultBoolean
        Public Property HeaderButtonsShowMode As TabButtonShowMode
        Public Property PaintStyleName As String
        Public Event SelectedPageChanged As EventHandler(Of TabPageChangedEventArgs)
        Public Event CloseButtonClick As EventHandler

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public Property HeaderButtons As TabButtons
            Get
                Return buttons
            End Get
            Set(value As TabButtons)
                buttons = value
                Dim drawX = (value And TabButtons.Close) <> 0
                DrawMode = If(drawX, TabDrawMode.OwnerDrawFixed, TabDrawMode.Normal)
                Padding = If(drawX, New Point(14, 3), New Point(6, 3))
            End Set
        End Property

        Friend Sub SyncPage(p As XtraTabPage)
            Dim shown = MyBase.TabPages.Contains(p)
            Dim want = p.Owner Is Me AndAlso p.PageVisible
            If shown = want Then Return
            syncing = True
            Dim cur = SelectedTab
            Try
                If want Then
                    Dim pos As Integer = 0
                    For Each q In TabPages
                        If q Is p Then Exit For
                        If MyBase.TabPages.Contains(q) Then pos += 1
                    Next
                    MyBase.TabPages.Insert(pos, p)
                    If pendingSel Is p Then
                        SelectedTab = p : pendingSel = Nothing
                    ElseIf cur IsNot Nothing Then
                        SelectedTab = cur
                    End If
                Else
                    MyBase.TabPages.Remove(p)
                End If
            Finally
                syncing = False
            End Try
            CheckSelection()
        End Sub

        Friend Sub SyncImage(p As XtraTabPage)
            If p.Image Is Nothing Then p.ImageIndex = -1 : Return
            If ImageList Is Nothing Then ImageList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
            ImageList.Images.Add(p.Image)
            p.ImageIndex = ImageList.Images.Count - 1
        End Sub

        <Browsable(False)>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value Is Nothing Then Return
                If MyBase.TabPages.Contains(value) Then SelectedTab = value Else pendingSel = value
            End Set
        End Property

        <Browsable(False)>
        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < TabPages.Count Then SelectedTabPage = TabPages(value)
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not syncing Then CheckSelection()
        End Sub
        Private Sub CheckSelection()
            Dim cur = SelectedTabPage
            If cur Is prev Then Return
            Dim old = prev
            prev = cur
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(old, cur))
        End Sub

        Private Function CloseRect(index As Integer) As Rectangle
            Dim r = GetTabRect(index)
            Return New Rectangle(r.Right - 16, r.Top + (r.Height - 12) \ 2, 12, 12)
        End Function

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= MyBase.TabPages.Count Then Return
            Dim p = MyBase.TabPages(e.Index)
            Dim r = e.Bounds
            Dim sel = (e.Index = SelectedIndex)
            Dim hb = AppearancePage.Header
            If Not hb.BackColor.IsEmpty AndAlso Not hb.BackColor2.IsEmpty AndAlso r.Width > 0 AndAlso r.Height > 0 Then
                Using br As New Drawing2D.LinearGradientBrush(r, If(sel, Color.White, hb.BackColor), hb.BackColor2, hb.GradientMode)
                    e.Graphics.FillRectangle(br, r)
                End Using
            Else
                e.Graphics.FillRectangle(If(sel, SystemBrushes.Window, SystemBrushes.Control), r)
            End If
            Dim x = r.X + 4
            Dim xp = TryCast(p, XtraTabPage)
            Dim img = xp?.Image
            If img IsNot Nothing Then
                e.Graphics.DrawImage(img, x, r.Y + (r.Height - 16) \ 2, 16, 16)
                x += 18
            End If
            Dim f = If(xp IsNot Nothing AndAlso xp.Appearance.Header.HasFont, xp.Appearance.Header.Font, Font)
            TextRenderer.DrawText(e.Graphics, p.Text, f, New Rectangle(x, r.Y, r.Right - 18 - x, r.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            If sel Then
                Dim c = CloseRect(e.Index)
                Using pen As New Pen(Color.DimGray, 2)
                    e.Graphics.DrawLine(pen, c.Left + 2, c.Top + 2, c.Right - 2, c.Bottom - 2)
                    e.Graphics.DrawLine(pen, c.Right - 2, c.Top + 2, c.Left + 2, c.Bottom - 2)
                End Using
            End If
            MyBase.OnDrawItem(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            For i As Integer = 0 To MyBase.TabPages.Count - 1
                If Not GetTabRect(i).Contains(e.Location) Then Continue For
                If e.Button = MouseButtons.Middle OrElse (e.Button = MouseButtons.Left AndAlso DrawMode = TabDrawMode.OwnerDrawFixed AndAlso i = SelectedIndex AndAlso CloseRect(i).Contains(e.Location)) Then
                    SelectedIndex = i
                    RaiseEvent CloseButtonClick(Me, EventArgs.Empty)
                End If
                Exit For
            Next
        End Sub

        Public Function CalcHitInfo(pt As Point) As ViewInfo.XtraTabHitInfo
            Dim hi As New ViewInfo.XtraTabHitInfo
            For i As Integer = 0 To MyBase.TabPages.Count - 1
                If GetTabRect(i).Contains(pt) Then
                    hi.Page = CType(MyBase.TabPages(i), XtraTabPage)
                    hi.HitTest = ViewInfo.XtraTabHitTest.PageHeader
                    Return hi
                End If
            Next
            If SelectedTab IsNot Nothing AndAlso SelectedTab.Bounds.Contains(pt) Then
                hi.Page = SelectedTabPage : hi.HitTest = ViewInfo.XtraTabHitTest.PageClient
            End If
            Return hi
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If pendingSel IsNot Nothing AndAlso MyBase.TabPages.Contains(pendingSel) Then SelectedTab = pendingSel
            pendingSel = Nothing
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTab.ViewInfo
    Public Enum XtraTabHitTest
        None
        PageHeader
        PageClient
        PageHeaderButtons
    End Enum
    Public Class XtraTabHitInfo
        Public Property HitTest As XtraTabHitTest
        Public Property Page As XtraTabPage
    End Class
End Namespace
