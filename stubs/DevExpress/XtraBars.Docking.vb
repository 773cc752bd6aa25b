' Stand-in for DevExpress.XtraBars.Docking: dock panels as plain WinForms panels with a caption; an
' auto-hide container is a narrow tab strip that slides its panels open and shut when clicked.
Imports System.ComponentModel

Namespace DevExpress.XtraBars.Docking
    Public Enum DockingStyle
        Float
        Top
        Bottom
        Left
        Right
        Fill
    End Enum
    Public Enum DockVisibility
        Visible
        Hidden
        AutoHide
    End Enum

    Public Class DockingOptions
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowMaximizeButton As Boolean = True
    End Class

    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property AutoHideContainers As New BarList(Of AutoHideContainer)
        Public ReadOnly Property DockingOptions As New DockingOptions
        Public ReadOnly Property TopZIndexControls As New List(Of String)
        Public Property Form As Control
        Public Property Images As Object
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Client area of a dock panel.
    Public Class ControlContainer
        Inherits Panel
    End Class

    ' A captioned panel; its ControlContainer fills the area under the caption.
    Public Class DockPanel
        Inherits Panel
        Private m_dock As DockingStyle = DockingStyle.Left, m_vis As DockVisibility
        Public Property ID As Guid
        Public Property ImageIndex As Integer = -1
        Public ReadOnly Property Options As New DockingOptions
        Public Property SavedDock As DockingStyle
        Public Property SavedIndex As Integer
        Public Sub New()
            Padding = New Padding(0, 22, 0, 0)
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub
        Public Shadows Property Dock As DockingStyle
            Get
                Return m_dock
            End Get
            Set(value As DockingStyle)
                m_dock = value : ApplyDock()
            End Set
        End Property
        Public Property Visibility As DockVisibility
            Get
                Return m_vis
            End Get
            Set(value As DockVisibility)
                m_vis = value : ApplyDock()
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property
        ' Size the panel had before it was put into an auto-hide container (its size when slid open).
        Friend OpenSize As Size
        Private Sub ApplyDock()
            MyBase.Visible = m_vis <> DockVisibility.Hidden
            If m_vis = DockVisibility.AutoHide Then
                If MyBase.Dock <> DockStyle.Fill Then OpenSize = Size
                MyBase.Dock = DockStyle.Fill
                Return
            End If
            MyBase.Dock = {DockStyle.None, DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right, DockStyle.Fill}(m_dock)
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is ControlContainer Then e.Control.Dock = DockStyle.Fill
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As New Rectangle(0, 0, Width, 21)
            e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, r)
            TextRenderer.DrawText(e.Graphics, Text, Font, r, SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub
    End Class

    ' Narrow strip along a form edge showing the captions of its auto-hidden panels; a click on the
    ' strip opens the panels beside it, another click closes them.
    Public Class AutoHideContainer
        Inherits Panel
        Private Const Strip = 22
        Private open As Boolean
        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub
        Private ReadOnly Property Vertical As Boolean
            Get
                Return Dock <> DockStyle.Top AndAlso Dock <> DockStyle.Bottom
            End Get
        End Property
        Private Function Panels() As List(Of DockPanel)
            Return Controls.OfType(Of DockPanel)().ToList()
        End Function
        Private Function StripRect() As Rectangle
            Select Case Dock
                Case DockStyle.Right : Return New Rectangle(Width - Strip, 0, Strip, Height)
                Case DockStyle.Bottom : Return New Rectangle(0, Height - Strip, Width, Strip)
                Case DockStyle.Top : Return New Rectangle(0, 0, Width, Strip)
                Case Else : Return New Rectangle(0, 0, Strip, Height)
            End Select
        End Function
        Private Sub Apply()
            Dim ps = Panels()
            Dim ext = Strip + If(open AndAlso ps.Count > 0, If(Vertical, ps(0).OpenSize.Width, ps(0).OpenSize.Height), 0)
            For Each p In ps : p.Visible = open : Next
            Select Case Dock
                Case DockStyle.Right : Padding = New Padding(0, 0, Strip, 0)
                Case DockStyle.Bottom : Padding = New Padding(0, 0, 0, Strip)
                Case DockStyle.Top : Padding = New Padding(0, Strip, 0, 0)
                Case Else : Padding = New Padding(Strip, 0, 0, 0)
            End Select
            If Vertical Then Width = ext Else Height = ext
            If open Then BringToFront()
            Invalidate()
        End Sub
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Apply()
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If StripRect().Contains(e.Location) Then open = Not open : Apply()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r = StripRect(), g = e.Graphics
            g.FillRectangle(SystemBrushes.Control, r)
            Dim pos = 4
            For Each p In Panels()
                Dim len = CInt(g.MeasureString(p.Text, Font).Width) + 12
                g.DrawRectangle(SystemPens.ControlDark, If(Vertical, New Rectangle(r.X + 1, pos, Strip - 3, len), New Rectangle(pos, r.Y + 1, len, Strip - 3)))
                Dim st = g.Save()
                ' Along a side edge the caption runs downwards.
                If Vertical Then g.TranslateTransform(r.Right - 4, pos + 6) : g.RotateTransform(90) Else g.TranslateTransform(pos + 6, r.Y + 4)
                g.DrawString(p.Text, Font, SystemBrushes.ControlText, 0, 0)
                g.Restore(st)
                pos += len + 4
            Next
        End Sub
    End Class
End Namespace
