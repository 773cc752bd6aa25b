' Stand-in for DevExpress.XtraVerticalGrid (VGridControl, EditorRow, CategoryRow, hit info), written from
' how EasyRecruit uses it as a one-record property sheet: each row is a caption plus an editor made from
' its RowEdit repository item; Properties.Value is what the editor holds.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraVerticalGrid.Rows

Namespace DevExpress.XtraVerticalGrid
    Public Enum HitInfoTypeEnum
        None
        HeaderCell
        ValueCell
        Row
        Empty
    End Enum
    Public Enum LayoutViewStyle
        BandsView
        SingleRecordView
        MultiRecordView
    End Enum
    Public Enum ScrollVisibility
        Never
        Horizontal
        Vertical
        Both
        Auto
    End Enum

    Public Class VGridHitInfo
        Public Property HitInfoType As HitInfoTypeEnum
        Public Property Row As BaseRow
    End Class

    Public Class VGridOptionsBehavior
        Public Property ResizeHeaderPanel As Boolean = True
        Public Property ResizeRowHeaders As Boolean = True
        Public Property ResizeRowValues As Boolean = True
        Public Property Editable As Boolean = True
    End Class

    Public Class VGridOptionsView
        Public Property AutoScaleBands As Boolean
        Public Property ScaleRowHeaderPanel As Boolean
        Public Property ShowButtons As Boolean = True
    End Class

    Public Class VGridAppearances
        Public ReadOnly Property BandBorder As New AppearanceObject
        Public ReadOnly Property Category As New AppearanceObject
        Public ReadOnly Property CategoryExpandButton As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property ExpandButton As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRecord As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property ReadOnlyRecordValue As New AppearanceObject
        Public ReadOnly Property ReadOnlyRow As New AppearanceObject
        Public ReadOnly Property RecordValue As New AppearanceObject
        Public ReadOnly Property RowHeaderPanel As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class VGridRows
        Inherits Collection(Of BaseRow)
        Friend Owner As VGridControl
        Public Sub AddRange(rows As BaseRow())
            For Each r In rows : Items.Add(r) : r.Grid = Owner : Next
            Owner?.RowsChanged()
        End Sub
        Public Function GetRowByName(name As String) As BaseRow
            Return Items.FirstOrDefault(Function(r) r.Name = name)
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As BaseRow)
            MyBase.InsertItem(index, item) : item.Grid = Owner : Owner?.RowsChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Owner?.RowsChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Owner?.RowsChanged()
        End Sub
    End Class

    ' Rows are laid out top to bottom in a scrolling panel: caption (RowHeaderWidth wide) then the editor.
    Public Class VGridControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly body As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Private initCount As Integer
        Private m_focused As BaseRow
        Private headerW As Integer = 100
        Private dropEffect As DragDropEffects
        Public ReadOnly Property Rows As New VGridRows
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property Appearance As New VGridAppearances
        Public ReadOnly Property OptionsBehavior As New VGridOptionsBehavior
        Public ReadOnly Property OptionsView As New VGridOptionsView
        Public Property LayoutStyle As LayoutViewStyle
        Public Property RecordWidth As Integer = 100
        Public Property ScrollVisibility As ScrollVisibility = ScrollVisibility.Auto
        Public Shadows Property BorderStyle As BorderStyles

        Public Sub New()
            Rows.Owner = Me
            Controls.Add(body)
            AddHandler body.ClientSizeChanged, Sub() LayoutRows()
            Hook(body)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(250, 300)
            End Get
        End Property

        Public Property RowHeaderWidth As Integer
            Get
                Return headerW
            End Get
            Set(value As Integer)
                headerW = value : LayoutRows()
            End Set
        End Property

        Public Property FocusedRow As BaseRow
            Get
                If m_focused IsNot Nothing AndAlso Rows.Contains(m_focused) Then Return m_focused
                Return Rows.FirstOrDefault(Function(r) r.Visible AndAlso TypeOf r Is EditorRow)
            End Get
            Set(value As BaseRow)
                SetFocused(value)
                If value?.Editor IsNot Nothing Then value.Editor.Focus()
            End Set
        End Property

        Private Sub SetFocused(r As BaseRow)
            If r Is m_focused Then Return
            Dim old = m_focused
            m_focused = r
            If old IsNot Nothing Then StyleCaption(old)
            If r IsNot Nothing Then StyleCaption(r)
        End Sub

        ' pt in this control's client coordinates.
        Public Function CalcHitInfo(pt As Point) As VGridHitInfo
            Dim hi As New VGridHitInfo
            Dim p = body.PointToClient(PointToScreen(pt))
            If Not body.ClientRectangle.Contains(p) Then Return hi
            hi.HitInfoType = HitInfoTypeEnum.Empty
            For Each r In Rows
                If r.UI IsNot Nothing AndAlso r.UI.Visible AndAlso r.UI.Bounds.Contains(p) Then
                    hi.Row = r
                    hi.HitInfoType = If(TypeOf r Is CategoryRow, HitInfoTypeEnum.Row, If(p.X - r.UI.Left >= headerW, HitInfoTypeEnum.ValueCell, HitInfoTypeEnum.HeaderCell))
                    Exit For
                End If
            Next
            Return hi
        End Function

        Public Overrides Property AllowDrop As Boolean
            Get
                Return MyBase.AllowDrop
            End Get
            Set(value As Boolean)
                MyBase.AllowDrop = value
                body.AllowDrop = value
                For Each r In Rows
                    If r.UI IsNot Nothing Then r.UI.AllowDrop = value : r.Caption.AllowDrop = value
                    If r.Editor IsNot Nothing Then r.Editor.AllowDrop = value
                Next
            End Set
        End Property

        ' Drag events over the rows' parts are raised as the grid's own.
        Private Sub Hook(c As Control)
            AddHandler c.DragEnter, Sub(s, e)
                                        OnDragEnter(e) : dropEffect = e.Effect
                                    End Sub
            AddHandler c.DragOver, Sub(s, e)
                                       e.Effect = dropEffect : OnDragOver(e)
                                   End Sub
            AddHandler c.DragDrop, Sub(s, e) OnDragDrop(e)
            AddHandler c.DragLeave, Sub(s, e) OnDragLeave(e)
        End Sub

        Friend Sub RowsChanged()
            If initCount = 0 Then BuildRows()
        End Sub
        Friend Sub RowChanged(r As BaseRow)
            If initCount > 0 OrElse r.UI Is Nothing Then Return
            BuildEditor(r) : StyleCaption(r) : LayoutRows()
        End Sub

        Private Sub BuildRows()
            body.SuspendLayout()
            For Each c In body.Controls.Cast(Of Control)().ToList()
                If Not Rows.Any(Function(r) r.UI Is c) Then body.Controls.Remove(c) : c.Dispose()
            Next
            For Each r In Rows
                If r.UI Is Nothing Then
                    r.UI = New Panel
                    r.Caption = New Label With {.Dock = DockStyle.Left, .TextAlign = ContentAlignment.MiddleLeft, .AutoEllipsis = True}
                    r.UI.Controls.Add(r.Caption)
                    AddHandler r.Caption.Click, Sub(s, e)
                                                    Dim row = Rows.FirstOrDefault(Function(x) x.Caption Is s)
                                                    If row IsNot Nothing Then FocusedRow = row
                                                End Sub
                    Hook(r.UI) : Hook(r.Caption)
                    r.UI.AllowDrop = AllowDrop : r.Caption.AllowDrop = AllowDrop
                    body.Controls.Add(r.UI)
                    BuildEditor(r)
                End If
                StyleCaption(r)
            Next
            body.BackColor = If(Appearance.Empty.BackColor.IsEmpty, SystemColors.Window, Appearance.Empty.BackColor)
            body.ResumeLayout()
            LayoutRows()
        End Sub

        ' Editor for the row: from RowEdit, or a text editor using the row's Format and ReadOnly.
        Private Sub BuildEditor(r As BaseRow)
            If r.Editor IsNot Nothing Then r.UI.Controls.Remove(r.Editor) : r.Editor.Dispose() : r.Editor = Nothing
            If TypeOf r Is CategoryRow Then Return
            Dim p = r.Properties
            Dim repo = p.RowEdit
            If repo Is Nothing Then
                Dim te As New RepositoryItemTextEdit With {.ReadOnly = p.ReadOnly}
                te.DisplayFormat.FormatType = p.Format.FormatType : te.DisplayFormat.FormatString = p.Format.FormatString
                repo = te
            End If
            Dim ed = repo.CreateEditor()
            ed.Dock = DockStyle.Fill
            ' A read-only row's own editor is shown disabled; a hyperlink stays live, as a read-only link still opens.
            If p.ReadOnly AndAlso p.RowEdit IsNot Nothing AndAlso Not TypeOf ed Is HyperLinkEdit Then ed.Enabled = False
            ed.EditValue = p.Value
            AddHandler ed.EditValueChanged, Sub() If Not r.Showing Then p.SetValue(ed.EditValue)
            AddHandler ed.Enter, Sub() SetFocused(r)
            Hook(ed)
            ed.AllowDrop = AllowDrop
            r.Editor = ed
            r.UI.Controls.Add(ed)
            ed.BringToFront()
        End Sub

        Private Sub StyleCaption(r As BaseRow)
            If r.Caption Is Nothing Then Return
            Dim l = r.Caption
            l.Text = r.Properties.Caption
            Dim a = If(TypeOf r Is CategoryRow, Appearance.Category, If(r Is m_focused AndAlso Not Appearance.FocusedRow.BackColor.IsEmpty, Appearance.FocusedRow, Appearance.RowHeaderPanel))
            l.BackColor = If(a.BackColor.IsEmpty, SystemColors.Control, a.BackColor)
            l.ForeColor = If(a.ForeColor.IsEmpty, SystemColors.ControlText, a.ForeColor)
            l.Font = If(r.Appearance.HasFont, r.Appearance.Font, If(a.HasFont, a.Font, If(TypeOf r Is CategoryRow, New Font(Font, FontStyle.Bold), Font)))
            If TypeOf r Is CategoryRow Then l.Dock = DockStyle.Fill Else l.Dock = DockStyle.Left : l.Width = headerW
        End Sub

        Private Sub LayoutRows()
            If body Is Nothing Then Return
            Dim y = 0, w = Math.Max(50, body.ClientSize.Width), sp = body.AutoScrollPosition
            For Each r In Rows
                If r.UI Is Nothing Then Continue For
                r.UI.Visible = r.Visible
                If Not r.Visible Then Continue For
                Dim h = Math.Max(r.Height, 21)
                r.UI.SetBounds(sp.X, y + sp.Y, w, h)
                If r.Caption.Dock = DockStyle.Left Then r.Caption.Width = headerW
                y += h
            Next
            body.AutoScrollMinSize = New Size(0, y)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initCount = Math.Max(0, initCount - 1)
            If initCount = 0 Then BuildRows()
        End Sub
        Public Sub BeginUpdate()
            BeginInit()
        End Sub
        Public Sub EndUpdate()
            EndInit()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraVerticalGrid.Rows
    Public Class RowProperties
        Friend Row As BaseRow
        Private m_caption As String = "", m_value As Object, m_edit As RepositoryItem, m_ro As Boolean
        Public Property FieldName As String = ""
        Public ReadOnly Property Format As New FormatInfo

        Public Property Caption As String
            Get
                Return m_caption
            End Get
            Set(value As String)
                m_caption = If(value, "")
                If Row.Caption IsNot Nothing Then Row.Caption.Text = m_caption
            End Set
        End Property
        Public Property RowEdit As RepositoryItem
            Get
                Return m_edit
            End Get
            Set(value As RepositoryItem)
                m_edit = value : Row.Grid?.RowChanged(Row)
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return m_ro
            End Get
            Set(value As Boolean)
                m_ro = value : Row.Grid?.RowChanged(Row)
            End Set
        End Property

        ' The row's value; setting it shows it in the editor, and what the user enters comes back here.
        Public Property Value As Object
            Get
                Return m_value
            End Get
            Set(value As Object)
                m_value = value
                Dim ed = Row.Editor
                If ed Is Nothing Then Return
                Row.Showing = True
                Try
                    ed.EditValue = value
                Finally
                    Row.Showing = False
                End Try
            End Set
        End Property
        Friend Sub SetValue(v As Object)
            m_value = v
        End Sub
    End Class

    Public Class BaseRow
        Inherits Component
        Friend Grid As VGridControl
        Friend UI As Panel, Caption As Label, Editor As BaseEdit, Showing As Boolean
        Private m_height As Integer = 20, m_visible As Boolean = True
        Public Property Name As String = ""
        Public Property Tag As Object
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property Properties As New RowProperties

        Public Sub New()
            Properties.Row = Me
        End Sub

        Public Property Height As Integer
            Get
                Return m_height
            End Get
            Set(value As Integer)
                m_height = value : Grid?.RowChanged(Me)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return m_visible
            End Get
            Set(value As Boolean)
                m_visible = value : Grid?.RowChanged(Me)
            End Set
        End Property
    End Class

    Public Class EditorRow
        Inherits BaseRow
    End Class

    ' A header line grouping the rows under it.
    Public Class CategoryRow
        Inherits BaseRow
    End Class
End Namespace
