' Stand-in for DevExpress.XtraScheduler.SchedulerControl and DateNavigator: a simple owner-drawn calendar
' (day/work-week columns with a time ruler, week/month grids of day cells) over a SchedulerStorage.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraScheduler
    Public Class TimeOfDayInterval
        Public Property Start As TimeSpan
        Public Property [End] As TimeSpan
        Public Sub New(start As TimeSpan, [end] As TimeSpan)
            Me.Start = start : Me.End = [end]
        End Sub
        Public Property Duration As TimeSpan
            Get
                Return [End] - Start
            End Get
            Set(value As TimeSpan)
                [End] = Start + value
            End Set
        End Property
    End Class

    Public Class DayView
        Public Property DayCount As Integer = 1
        Public ReadOnly Property TimeRulers As New List(Of TimeRuler)
        Public ReadOnly Property VisibleTime As New TimeOfDayInterval(TimeSpan.Zero, TimeSpan.FromDays(1))
        Public ReadOnly Property WorkTime As New TimeOfDayInterval(TimeSpan.FromHours(8), TimeSpan.FromHours(17))
    End Class
    Public Class WorkWeekView
        Inherits DayView
    End Class
    Public Class WeekView
    End Class
    Public Class MonthView
        Public Property WeekCount As Integer = 6
    End Class
    Public Class SchedulerViewRepository
        Public ReadOnly Property DayView As New DayView
        Public ReadOnly Property WorkWeekView As New WorkWeekView
        Public ReadOnly Property WeekView As New WeekView
        Public ReadOnly Property MonthView As New MonthView
    End Class

    Public Class SchedulerOptionsView
        Public Property FirstDayOfWeek As DayOfWeek = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek
        Public Property ToolTipVisibility As ToolTipVisibility
    End Class
    Public Class SchedulerOptionsCustomization
        Public Property AllowAppointmentCopy As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentDrag As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentResize As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowInplaceEditor As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentMultiSelect As Boolean = True
    End Class
    Public Class SchedulerOptionsBehavior
        Public Property RemindersFormDefaultAction As RemindersFormDefaultAction
    End Class

    ' Context menu item; the menu shown is built from the visible items after PrepareContextMenu.
    Public Class SchedulerMenuItem
        Public Property Caption As String
        Public Property Visible As Boolean = True
        Public ReadOnly Property Items As New List(Of SchedulerMenuItem)
        Friend Click As Action
        Friend Function Add(caption As String, Optional click As Action = Nothing) As SchedulerMenuItem
            Dim it As New SchedulerMenuItem With {.Caption = caption, .Click = click}
            Items.Add(it)
            Return it
        End Function
        Friend Sub Fill(target As ToolStripItemCollection)
            For Each it In Items
                If Not it.Visible Then Continue For
                Dim t As New ToolStripMenuItem(it.Caption)
                If it.Click IsNot Nothing Then AddHandler t.Click, Sub() it.Click()
                it.Fill(t.DropDownItems)
                target.Add(t)
            Next
        End Sub
    End Class
    Public Class SchedulerPopupMenu
        Inherits SchedulerMenuItem
    End Class

    Public Class AppointmentFormEventArgs
        Inherits EventArgs
        Public ReadOnly Property Appointment As Appointment
        Public Property Handled As Boolean
        Public Property DialogResult As DialogResult = DialogResult.None
        Public Sub New(apt As Appointment)
            Appointment = apt
        End Sub
    End Class
    Public Class GotoDateFormEventArgs
        Inherits EventArgs
        Public Property [Date] As Date
        Public Property Handled As Boolean
    End Class
    Public Class PrepareContextMenuEventArgs
        Inherits EventArgs
        Public ReadOnly Property Menu As SchedulerPopupMenu
        Public Sub New(menu As SchedulerPopupMenu)
            Me.Menu = menu
        End Sub
    End Class

    Public Class SchedulerControl
        Inherits Control
        Implements ISupportInitialize

        Private Structure Cell
            Dim Rect As Rectangle, Start As Date, [End] As Date, AllDay As Boolean
        End Structure
        Private Const SlotH = 20, HeadH = 22, RulerW = 48, LineH = 18
        Private m_storage As SchedulerStorage
        Private m_view As SchedulerViewType = SchedulerViewType.Day
        Private m_start As Date = Date.Today
        Private ReadOnly vscroll As New VScrollBar With {.Dock = DockStyle.Right, .SmallChange = SlotH}
        Private ReadOnly boxes As New List(Of KeyValuePair(Of Rectangle, Appointment))
        Private ReadOnly cells As New List(Of Cell)
        Private sel As Cell, scrollToWork As Boolean = True
        Private hover As Appointment, ownTip As New ToolTip, menuStrip As New ContextMenuStrip, boldFont As Font
        Public ReadOnly Property SelectedAppointments As New List(Of Appointment)
        Public ReadOnly Property Views As New SchedulerViewRepository
        Public ReadOnly Property OptionsView As New SchedulerOptionsView
        Public ReadOnly Property OptionsCustomization As New SchedulerOptionsCustomization
        Public ReadOnly Property OptionsBehavior As New SchedulerOptionsBehavior
        Public ReadOnly Property ResourceNavigator As New Control With {.Visible = False}
        Public Property MenuManager As Object
        Public Property ToolTipController As ToolTipController
        Public Property GroupType As SchedulerGroupType
        Public Event ActiveViewChanged As EventHandler
        Public Event EditAppointmentFormShowing As EventHandler(Of AppointmentFormEventArgs)
        Public Event GotoDateFormShowing As EventHandler(Of GotoDateFormEventArgs)
        Public Event PrepareContextMenu As EventHandler(Of PrepareContextMenuEventArgs)
        Friend Event DataChanged As EventHandler
        Friend Event StartChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            Controls.Add(vscroll)
            AddHandler vscroll.ValueChanged, Sub() Invalidate()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Storage As SchedulerStorage
            Get
                Return m_storage
            End Get
            Set(value As SchedulerStorage)
                If m_storage IsNot Nothing Then RemoveHandler m_storage.Changed, AddressOf OnStorageChanged
                m_storage = value
                If value IsNot Nothing Then AddHandler value.Changed, AddressOf OnStorageChanged
                OnStorageChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Private Sub OnStorageChanged(sender As Object, e As EventArgs)
            Invalidate()
            RaiseEvent DataChanged(Me, EventArgs.Empty)
        End Sub

        Public Property ActiveViewType As SchedulerViewType
            Get
                Return m_view
            End Get
            Set(value As SchedulerViewType)
                If value = m_view Then Return
                m_view = value : scrollToWork = True : Invalidate()
                RaiseEvent ActiveViewChanged(Me, EventArgs.Empty)
            End Set
        End Property
        ' First visible date.
        Public Property Start As Date
            Get
                Return m_start
            End Get
            Set(value As Date)
                m_start = value.Date : Invalidate()
                RaiseEvent StartChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public ReadOnly Property FirstDayOfWeek As DayOfWeek
            Get
                Return OptionsView.FirstDayOfWeek
            End Get
        End Property
        Public ReadOnly Property SupportsRecurrence As Boolean
            Get
                Return True
            End Get
        End Property
        Public Sub GoToToday()
            Start = Date.Today
        End Sub

        Private Function FirstDay() As Date
            Select Case m_view
                Case SchedulerViewType.Day : Return m_start
                Case SchedulerViewType.WorkWeek : Return m_start.AddDays(-((m_start.DayOfWeek - DayOfWeek.Monday + 7) Mod 7))
                Case Else : Return m_start.AddDays(-((m_start.DayOfWeek - FirstDayOfWeek + 7) Mod 7))
            End Select
        End Function
        Private Function DayCount() As Integer
            Select Case m_view
                Case SchedulerViewType.Day : Return Math.Max(1, Views.DayView.DayCount)
                Case SchedulerViewType.WorkWeek : Return 5
                Case SchedulerViewType.Week : Return 7
                Case Else : Return 7 * Math.Max(1, Views.MonthView.WeekCount)
            End Select
        End Function

        ' Appointments overlapping [d1, d2), with recurring ones expanded to occurrences; sorted by start.
        Private Function AppointmentsIn(d1 As Date, d2 As Date) As List(Of Appointment)
            Dim r As New List(Of Appointment)
            If m_storage Is Nothing Then Return r
            For Each a In m_storage.Appointments.Items
                If m_storage.Resources.IsHidden(a.ResourceId) Then Continue For
                If a.RecurrenceInfo IsNot Nothing Then
                    For Each d In a.RecurrenceInfo.Dates(d1.AddDays(-Math.Ceiling(a.Duration.TotalDays)), d2)
                        Dim o = a.Copy()
                        o.Type = AppointmentType.Occurrence : o.Pattern = a
                        o.m_start = d + a.Start.TimeOfDay : o.m_end = o.m_start + a.Duration
                        If Overlaps(o, d1, d2) Then r.Add(o)
                    Next
                ElseIf Overlaps(a, d1, d2) Then
                    r.Add(a)
                End If
            Next
            r.Sort(Function(x, y) x.Start.CompareTo(y.Start))
            Return r
        End Function
        Private Shared Function Overlaps(a As Appointment, d1 As Date, d2 As Date) As Boolean
            Return a.Start < d2 AndAlso (a.End > d1 OrElse a.Start >= d1)
        End Function
        Private Shared Function IsLong(a As Appointment) As Boolean
            Return a.AllDay OrElse a.LastDay > a.Start.Date
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            boxes.Clear() : cells.Clear()
            Dim first = FirstDay(), n = DayCount()
            If m_view = SchedulerViewType.Day OrElse m_view = SchedulerViewType.WorkWeek Then PaintDays(e.Graphics, first, n) Else PaintGrid(e.Graphics, first, n)
        End Sub

        Private Sub PaintDays(g As Graphics, first As Date, n As Integer)
            Dim v As DayView = If(m_view = SchedulerViewType.WorkWeek, Views.WorkWeekView, Views.DayView)
            Dim apts = AppointmentsIn(first, first.AddDays(n))
            Dim colW = (ClientSize.Width - vscroll.Width - RulerW) / CSng(n)
            Dim colX = Function(i As Integer) RulerW + CInt(i * colW)
            ' all-day and multi-day appointments get lanes in the band under the header
            Dim laneEnd As New List(Of Date), lane As New Dictionary(Of Appointment, Integer)
            For Each a In apts.Where(AddressOf IsLong)
                Dim i = laneEnd.FindIndex(Function(x) x < a.Start.Date)
                If i < 0 Then laneEnd.Add(a.LastDay) : i = laneEnd.Count - 1 Else laneEnd(i) = a.LastDay
                lane(a) = i
            Next
            Dim gridTop = HeadH + Math.Max(1, laneEnd.Count) * LineH + 4
            Dim slots = Math.Max(1, CInt(Math.Ceiling((v.VisibleTime.End - v.VisibleTime.Start).TotalMinutes / 30)))
            vscroll.Visible = True
            vscroll.Maximum = slots * SlotH
            vscroll.LargeChange = Math.Max(1, Math.Min(slots * SlotH, ClientSize.Height - gridTop))
            If scrollToWork Then
                scrollToWork = False
                vscroll.Value = Math.Max(0, Math.Min(vscroll.Maximum - vscroll.LargeChange + 1, CInt((v.WorkTime.Start - v.VisibleTime.Start).TotalMinutes / 30) * SlotH))
            End If
            Dim off = gridTop - vscroll.Value
            g.SetClip(New Rectangle(0, gridTop, ClientSize.Width, ClientSize.Height))
            Using work As New SolidBrush(Color.FromArgb(255, 255, 230)), rest As New SolidBrush(Color.FromArgb(250, 240, 200)), selB As New SolidBrush(Color.FromArgb(180, 205, 240))
                For s = 0 To slots - 1
                    Dim t = v.VisibleTime.Start + TimeSpan.FromMinutes(30 * s), y = off + s * SlotH
                    If y + SlotH < gridTop OrElse y > ClientSize.Height Then Continue For
                    If t.Minutes = 0 Then
                        g.DrawLine(Pens.Gray, 4, y, RulerW - 2, y)
                        g.DrawString(Date.Today.Add(t).ToString("t"), Font, Brushes.Black, 2, y + 2)
                    End If
                    For d = 0 To n - 1
                        Dim day = first.AddDays(d), st = day + t
                        Dim c As New Cell With {.Rect = New Rectangle(colX(d), y, colX(d + 1) - colX(d), SlotH), .Start = st, .End = st.AddMinutes(30)}
                        Dim isWork = t >= v.WorkTime.Start AndAlso t < v.WorkTime.End AndAlso day.DayOfWeek <> DayOfWeek.Saturday AndAlso day.DayOfWeek <> DayOfWeek.Sunday
                        g.FillRectangle(If(Not sel.AllDay AndAlso sel.Start = st, selB, If(isWork, work, rest)), c.Rect)
                        g.DrawLine(If(t.Minutes = 0, Pens.Tan, Pens.Wheat), c.Rect.Left, y, c.Rect.Right, y)
                        g.DrawLine(Pens.Tan, c.Rect.Left, y, c.Rect.Left, y + SlotH)
                        cells.Add(c)
                    Next
                Next
            End Using
            For d = 0 To n - 1
                Dim day = first.AddDays(d), x = colX(d), cw = colX(d + 1) - x
                Dim dayApts = apts.Where(Function(a) Not IsLong(a) AndAlso a.Start.Date = day).ToList()
                Dim ends As New List(Of Date), ln As New Dictionary(Of Appointment, Integer)
                For Each a In dayApts
                    Dim i = ends.FindIndex(Function(z) z <= a.Start)
                    If i < 0 Then ends.Add(a.End) : i = ends.Count - 1 Else ends(i) = a.End
                    ln(a) = i
                Next
                For Each a In dayApts
                    Dim lw = (cw - 8) / Math.Max(1, ends.Count)
                    Dim y1 = off + CInt((a.Start - day - v.VisibleTime.Start).TotalMinutes / 30 * SlotH)
                    Dim h = Math.Max(SlotH, CInt(a.Duration.TotalMinutes / 30 * SlotH))
                    DrawApt(g, a, New Rectangle(x + 2 + CInt(ln(a) * lw), y1, CInt(lw) - 2, h), False)
                Next
            Next
            g.ResetClip()
            g.FillRectangle(SystemBrushes.Control, 0, 0, ClientSize.Width, gridTop)
            For d = 0 To n - 1
                Dim day = first.AddDays(d), x = colX(d), cw = colX(d + 1) - x
                Dim hr As New Rectangle(x, 0, cw, HeadH)
                g.DrawRectangle(SystemPens.ControlDark, hr)
                TextRenderer.DrawText(g, day.ToString("ddd d MMM"), DayFont(day), hr, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Dim c As New Cell With {.Rect = New Rectangle(x, HeadH, cw, gridTop - HeadH), .Start = day, .End = day.AddDays(1), .AllDay = True}
                g.FillRectangle(If(sel.AllDay AndAlso sel.Start = day, Brushes.LightSteelBlue, Brushes.White), c.Rect)
                g.DrawRectangle(SystemPens.ControlDark, c.Rect)
                cells.Add(c)
            Next
            For Each kv In lane
                Dim a = kv.Key
                Dim d1 = Math.Max(0, (a.Start.Date - first).Days), d2 = Math.Min(n - 1, (a.LastDay - first).Days)
                DrawApt(g, a, New Rectangle(colX(d1) + 2, HeadH + 2 + kv.Value * LineH, colX(d2 + 1) - colX(d1) - 4, LineH - 2), False)
            Next
        End Sub

        Private Sub PaintGrid(g As Graphics, first As Date, n As Integer)
            vscroll.Visible = False
            Dim apts = AppointmentsIn(first, first.AddDays(n))
            Dim cw = ClientSize.Width / 7.0F, rh = (ClientSize.Height - HeadH) / CSng(n \ 7)
            g.FillRectangle(SystemBrushes.Control, 0, 0, ClientSize.Width, HeadH)
            For i = 0 To 6
                Dim hr As New Rectangle(CInt(i * cw), 0, CInt((i + 1) * cw) - CInt(i * cw), HeadH)
                g.DrawRectangle(SystemPens.ControlDark, hr)
                TextRenderer.DrawText(g, first.AddDays(i).ToString("dddd"), Font, hr, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
            For i = 0 To n - 1
                Dim day = first.AddDays(i), col = i Mod 7, row = i \ 7
                Dim c As New Cell With {.Start = day, .End = day.AddDays(1), .AllDay = True,
                    .Rect = New Rectangle(CInt(col * cw), HeadH + CInt(row * rh), CInt((col + 1) * cw) - CInt(col * cw), HeadH + CInt((row + 1) * rh) - (HeadH + CInt(row * rh)))}
                Dim r = c.Rect
                g.FillRectangle(If(sel.AllDay AndAlso sel.Start = day, Brushes.LightSteelBlue, If(day.DayOfWeek = DayOfWeek.Saturday OrElse day.DayOfWeek = DayOfWeek.Sunday, Brushes.WhiteSmoke, Brushes.White)), r)
                g.DrawRectangle(Pens.Silver, r)
                TextRenderer.DrawText(g, If(day.Day = 1 OrElse i = 0, day.ToString("d MMM"), day.Day.ToString()), DayFont(day),
                                      New Rectangle(r.X, r.Y + 1, r.Width - 3, 16), Color.Black, TextFormatFlags.Right)
                cells.Add(c)
                Dim k = 0
                For Each a In apts.Where(Function(z) z.Start.Date <= day AndAlso z.LastDay >= day)
                    Dim br As New Rectangle(r.X + 2, r.Y + 18 + k * LineH, r.Width - 4, LineH - 2)
                    If br.Bottom > r.Bottom Then
                        TextRenderer.DrawText(g, "...", Font, New Point(r.Right - 20, r.Bottom - 16), Color.Black)
                        Exit For
                    End If
                    DrawApt(g, a, br, True) : k += 1
                Next
            Next
        End Sub

        Private Function DayFont(day As Date) As Font
            If day <> Date.Today Then Return Font
            If boldFont Is Nothing Then boldFont = New Font(Font, FontStyle.Bold)
            Return boldFont
        End Function

        Private Sub DrawApt(g As Graphics, a As Appointment, r As Rectangle, showTime As Boolean)
            Dim lbls = m_storage.Appointments.Labels, sts = m_storage.Appointments.Statuses
            Using b As New SolidBrush(If(a.LabelId >= 0 AndAlso a.LabelId < lbls.Count, lbls(a.LabelId).Color, Color.White))
                g.FillRectangle(b, r)
            End Using
            Using b As New SolidBrush(If(a.StatusId >= 0 AndAlso a.StatusId < sts.Count, sts(a.StatusId).Color, Color.White))
                g.FillRectangle(b, r.X, r.Y, 5, r.Height)
            End Using
            Dim isSel = SelectedAppointments.Contains(If(a.Pattern, a))
            Using p As New Pen(If(isSel, Color.Black, Color.Gray), If(isSel, 2, 1))
                g.DrawRectangle(p, r)
            End Using
            Dim txt = If(showTime AndAlso Not IsLong(a), a.Start.ToString("t") & " ", "") & a.Subject & If(a.Location <> "", " (" & a.Location & ")", "")
            TextRenderer.DrawText(g, txt, Font, New Rectangle(r.X + 7, r.Y + 1, r.Width - 8, r.Height - 2), Color.Black, TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
            boxes.Add(New KeyValuePair(Of Rectangle, Appointment)(r, a))
        End Sub

        Private Function HitApt(pt As Point) As Appointment
            For i = boxes.Count - 1 To 0 Step -1
                If boxes(i).Key.Contains(pt) Then Return boxes(i).Value
            Next
            Return Nothing
        End Function
        Private Function HitCell(pt As Point, ByRef c As Cell) As Boolean
            For i = cells.Count - 1 To 0 Step -1
                If cells(i).Rect.Contains(pt) Then c = cells(i) : Return True
            Next
            Return False
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim a = HitApt(e.Location), c As Cell
            SelectedAppointments.Clear()
            If a IsNot Nothing Then
                SelectedAppointments.Add(If(a.Pattern, a))
            ElseIf HitCell(e.Location, c) Then
                sel = c
            End If
            Invalidate()
            If e.Button = MouseButtons.Right Then ShowMenu(If(a Is Nothing, Nothing, If(a.Pattern, a)), e.Location)
        End Sub
        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim a = HitApt(e.Location), c As Cell
            If a IsNot Nothing Then
                ShowEditForm(If(a.Pattern, a))
            ElseIf HitCell(e.Location, c) Then
                sel = c : NewAppointment(c.AllDay, False)
            End If
        End Sub
        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If vscroll.Visible Then
                vscroll.Value = Math.Max(0, Math.Min(vscroll.Maximum - vscroll.LargeChange + 1, vscroll.Value - Math.Sign(e.Delta) * 2 * SlotH))
            Else
                Start = m_start.AddDays(-7 * Math.Sign(e.Delta))
            End If
        End Sub
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim a = HitApt(e.Location)
            If a Is hover Then Return
            hover = a
            HideTip()
            If a Is Nothing OrElse OptionsView.ToolTipVisibility = ToolTipVisibility.Never Then Return
            Dim txt = If(IsLong(a), a.Start.ToShortDateString(), a.Start.ToString("t") & " - " & a.End.ToString("t")) & "  " & a.Subject
            ' the controller raises BeforeShow with the appointment as ActiveObject
            If ToolTipController IsNot Nothing Then ToolTipController.ShowHint(Me, txt, If(a.Pattern, a)) Else ownTip.Show(txt, Me, e.X + 12, e.Y + 18, 5000)
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            hover = Nothing : HideTip()
        End Sub
        Private Sub HideTip()
            ownTip.Hide(Me)
            ToolTipController?.HideHint(Me)
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim a = SelectedAppointments.FirstOrDefault()
            Select Case e.KeyCode
                Case Keys.Delete : If a IsNot Nothing Then DeleteAppointment(a)
                Case Keys.Enter : If a IsNot Nothing Then ShowEditForm(a)
                Case Keys.PageDown : Start = m_start.AddDays(If(m_view = SchedulerViewType.Day, DayCount(), 7))
                Case Keys.PageUp : Start = m_start.AddDays(-If(m_view = SchedulerViewType.Day, DayCount(), 7))
            End Select
        End Sub

        ' Raises EditAppointmentFormShowing for apt (the caller's handler shows its own editor).
        Private Sub ShowEditForm(apt As Appointment)
            RaiseEvent EditAppointmentFormShowing(Me, New AppointmentFormEventArgs(apt))
            Invalidate()
        End Sub
        Private Sub NewAppointment(allDay As Boolean, recurring As Boolean)
            Dim a As New Appointment
            If sel.Rect.IsEmpty Then sel = New Cell With {.Start = m_start + Views.DayView.WorkTime.Start, .End = m_start + Views.DayView.WorkTime.Start + TimeSpan.FromMinutes(30)}
            a.Start = If(allDay, sel.Start.Date, sel.Start)
            a.End = If(allDay, sel.Start.Date.AddDays(1), sel.End)
            a.AllDay = allDay
            If recurring Then a.RecurrenceInfo = RecurrenceInfo.CreateFor(a) : a.Type = AppointmentType.Pattern
            ShowEditForm(a)
        End Sub
        Private Sub DeleteAppointment(a As Appointment)
            SelectedAppointments.Remove(a)
            m_storage.Appointments.Remove(a)
        End Sub
        Private Sub SetAppointment(a As Appointment, label As Integer, status As Integer)
            If label >= 0 Then a.LabelId = label
            If status >= 0 Then a.StatusId = status
            m_storage.Appointments.Commit(a)
        End Sub

        Private Sub ShowMenu(a As Appointment, pt As Point)
            If m_storage Is Nothing Then Return
            Dim m As New SchedulerPopupMenu
            If a Is Nothing Then
                m.Add("New &Appointment", Sub() NewAppointment(sel.AllDay, False))
                m.Add("New All Day &Event", Sub() NewAppointment(True, False))
                m.Add("New Recurring &Appointment", Sub() NewAppointment(False, True))
                m.Add("New Recurring E&vent", Sub() NewAppointment(True, True))
                m.Add("&Go to Today", AddressOf GoToToday)
                m.Add("Go to Dat&e...", AddressOf GotoDate)
                Dim cv = m.Add("Change View To")
                cv.Add("&Day View", Sub() ActiveViewType = SchedulerViewType.Day)
                cv.Add("&Work Week View", Sub() ActiveViewType = SchedulerViewType.WorkWeek)
                cv.Add("W&eek View", Sub() ActiveViewType = SchedulerViewType.Week)
                cv.Add("&Month View", Sub() ActiveViewType = SchedulerViewType.Month)
            Else
                m.Add("&Open", Sub() ShowEditForm(a))
                m.Add("&Delete", Sub() DeleteAppointment(a))
                m.Add("New &Appointment", Sub() NewAppointment(False, False))
                Dim st = m.Add("&Show Time As"), lb = m.Add("&Label As")
                For i = 0 To m_storage.Appointments.Statuses.Count - 1
                    Dim k = i
                    st.Add(m_storage.Appointments.Statuses(i).MenuCaption, Sub() SetAppointment(a, -1, k))
                Next
                For i = 0 To m_storage.Appointments.Labels.Count - 1
                    Dim k = i
                    lb.Add(m_storage.Appointments.Labels(i).MenuCaption, Sub() SetAppointment(a, k, -1))
                Next
            End If
            RaiseEvent PrepareContextMenu(Me, New PrepareContextMenuEventArgs(m))
            menuStrip.Items.Clear()
            m.Fill(menuStrip.Items)
            menuStrip.Show(Me, pt)
        End Sub

        Private Sub GotoDate()
            Dim e As New GotoDateFormEventArgs With {.Date = m_start}
            RaiseEvent GotoDateFormShowing(Me, e)
            If e.Handled Then Return
            Using f As New Form With {.Text = "Go to Date", .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False,
                                      .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(230, 72)}
                Dim p As New DateTimePicker With {.Value = e.Date, .Location = New Point(10, 10), .Width = 210, .Format = DateTimePickerFormat.Short}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(64, 40)}
                Dim cn As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(145, 40)}
                f.Controls.AddRange({p, ok, cn})
                f.AcceptButton = ok : f.CancelButton = cn
                If f.ShowDialog(Me) = DialogResult.OK Then Start = p.Value
            End Using
        End Sub
    End Class

    ' Month grid that moves the scheduler to the clicked day; the arrows in its title turn the month.
    ' Drawn here rather than by WinForms' MonthCalendar, whose day cells are a font height tall and so
    ' too small for Mono to draw the day numbers in.
    Public Class DateNavigator
        Inherits Control
        Implements ISupportInitialize
        Private m_sc As SchedulerControl
        Private m_selected As Date = Today
        Private m_month As Date = Today.AddDays(1 - Today.Day)
        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private m_weeks As Boolean
        Public Property ShowWeekNumbers As Boolean
            Get
                Return m_weeks
            End Get
            Set(value As Boolean)
                m_weeks = value : Invalidate()
            End Set
        End Property
        Public Property SchedulerControl As SchedulerControl
            Get
                Return m_sc
            End Get
            Set(value As SchedulerControl)
                If m_sc IsNot Nothing Then RemoveHandler m_sc.StartChanged, AddressOf SyncDate
                m_sc = value
                If value IsNot Nothing Then AddHandler value.StartChanged, AddressOf SyncDate : SyncDate(Me, EventArgs.Empty)
            End Set
        End Property
        Private Sub SyncDate(sender As Object, e As EventArgs)
            m_selected = m_sc.Start.Date : m_month = m_selected.AddDays(1 - m_selected.Day) : Invalidate()
        End Sub
        ' Rows: the title, the day names, six weeks; columns: the week number when shown, seven days.
        Private ReadOnly Property Cell As Size
            Get
                Return New Size(Math.Max(1, Width \ (7 + If(m_weeks, 1, 0))), Math.Max(1, Height \ 8))
            End Get
        End Property
        Private Function FirstShown() As Date
            Dim first = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek
            Return m_month.AddDays(-((m_month.DayOfWeek - first + 7) Mod 7))
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics, c = Cell, x0 = If(m_weeks, c.Width, 0), d = FirstShown()
            g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, Width, c.Height)
            TextRenderer.DrawText(g, "<", Font, New Rectangle(0, 0, c.Width, c.Height), SystemColors.ActiveCaptionText)
            TextRenderer.DrawText(g, m_month.ToString("MMMM yyyy"), Font, New Rectangle(0, 0, Width, c.Height), SystemColors.ActiveCaptionText)
            TextRenderer.DrawText(g, ">", Font, New Rectangle(Width - c.Width, 0, c.Width, c.Height), SystemColors.ActiveCaptionText)
            For i = 0 To 6
                TextRenderer.DrawText(g, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetShortestDayName(d.AddDays(i).DayOfWeek), Font, New Rectangle(x0 + i * c.Width, c.Height, c.Width, c.Height), SystemColors.GrayText)
            Next
            For i = 0 To 41
                Dim day = d.AddDays(i), r As New Rectangle(x0 + (i Mod 7) * c.Width, (i \ 7 + 2) * c.Height, c.Width, c.Height)
                If m_weeks AndAlso i Mod 7 = 0 Then TextRenderer.DrawText(g, Globalization.CultureInfo.CurrentCulture.Calendar.GetWeekOfYear(day, Globalization.CalendarWeekRule.FirstDay, day.DayOfWeek).ToString(), Font, New Rectangle(0, r.Y, c.Width, c.Height), SystemColors.GrayText)
                If day = m_selected Then g.FillRectangle(SystemBrushes.Highlight, r)
                If day = Today Then g.DrawRectangle(Pens.Red, r.X, r.Y, r.Width - 1, r.Height - 1)
                TextRenderer.DrawText(g, day.Day.ToString(), Font, r, If(day = m_selected, SystemColors.HighlightText, If(day.Month = m_month.Month, ForeColor, SystemColors.GrayText)))
            Next
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim c = Cell, row = e.Y \ c.Height, col = (e.X - If(m_weeks, c.Width, 0)) \ c.Width
            If row = 0 Then
                If e.X < c.Width Then m_month = m_month.AddMonths(-1) : Invalidate()
                If e.X >= Width - c.Width Then m_month = m_month.AddMonths(1) : Invalidate()
            ElseIf row >= 2 AndAlso row <= 7 AndAlso col >= 0 AndAlso col <= 6 Then
                m_selected = FirstShown().AddDays((row - 2) * 7 + col) : m_month = m_selected.AddDays(1 - m_selected.Day) : Invalidate()
                If m_sc IsNot Nothing Then m_sc.Start = m_selected
            End If
        End Sub
    End Class
End Namespace
