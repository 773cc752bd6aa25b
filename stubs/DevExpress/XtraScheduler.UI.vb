' Stand-in for DevExpress.XtraScheduler.UI: the appointment form controller (edits a copy, ApplyChanges writes it
' back through the storage), label/status editors, the recurrence dialog and the resources check list.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Namespace DevExpress.XtraScheduler.UI
    Public Class AppointmentFormController
        Private ReadOnly control As SchedulerControl
        Private ReadOnly source As Appointment
        Private ReadOnly copy As Appointment
        Private sd, ed As Date, st, et As TimeSpan ' start/end as shown; an all-day end is its last day

        Public Sub New(control As SchedulerControl, apt As Appointment)
            Me.control = control : source = apt : copy = apt.Copy()
            Dim e = apt.End
            If apt.AllDay AndAlso e > apt.Start AndAlso e.TimeOfDay = TimeSpan.Zero Then e = e.AddDays(-1)
            sd = apt.Start.Date : st = apt.Start.TimeOfDay : ed = e.Date : et = e.TimeOfDay
        End Sub

        Private Sub Sync()
            If copy.AllDay Then
                copy.m_start = sd : copy.m_end = ed.AddDays(1)
            Else
                copy.m_start = sd + st : copy.m_end = ed + et
                If copy.m_end < copy.m_start Then copy.m_end = copy.m_start
            End If
        End Sub
        ' A new start keeps the duration.
        Private Sub MoveStart(s As Date)
            Dim e = s + ((ed + et) - (sd + st))
            sd = s.Date : st = s.TimeOfDay : ed = e.Date : et = e.TimeOfDay
            Sync()
        End Sub

        Public Property StartDate As Date
            Get
                Return sd
            End Get
            Set(value As Date)
                MoveStart(value.Date + st)
            End Set
        End Property
        Public Property StartTime As TimeSpan
            Get
                Return st
            End Get
            Set(value As TimeSpan)
                MoveStart(sd + value)
            End Set
        End Property
        Public Property EndDate As Date
            Get
                Return ed
            End Get
            Set(value As Date)
                ed = value.Date : Sync()
            End Set
        End Property
        Public Property EndTime As TimeSpan
            Get
                Return et
            End Get
            Set(value As TimeSpan)
                et = value : Sync()
            End Set
        End Property
        Public Property AllDay As Boolean
            Get
                Return copy.AllDay
            End Get
            Set(value As Boolean)
                copy.AllDay = value : Sync()
            End Set
        End Property
        Public Property Subject As String
            Get
                Return copy.Subject
            End Get
            Set(value As String)
                copy.Subject = value
            End Set
        End Property
        Public Property Location As String
            Get
                Return copy.Location
            End Get
            Set(value As String)
                copy.Location = value
            End Set
        End Property
        Public Property Description As String
            Get
                Return copy.Description
            End Get
            Set(value As String)
                copy.Description = value
            End Set
        End Property
        Public Property HasReminder As Boolean
            Get
                Return copy.HasReminder
            End Get
            Set(value As Boolean)
                copy.HasReminder = value
            End Set
        End Property
        Public Property ReminderTimeBeforeStart As TimeSpan
            Get
                Return copy.ReminderTimeBeforeStart
            End Get
            Set(value As TimeSpan)
                copy.ReminderTimeBeforeStart = value
            End Set
        End Property
        Public ReadOnly Property LabelId As Integer
            Get
                Return copy.LabelId
            End Get
        End Property
        Public ReadOnly Property StatusId As Integer
            Get
                Return copy.StatusId
            End Get
        End Property
        Public Sub SetLabel(label As AppointmentLabel)
            Dim i = control.Storage.Appointments.Labels.IndexOf(label)
            If i >= 0 Then copy.LabelId = i
        End Sub
        Public ReadOnly Property IsNewAppointment As Boolean
            Get
                Return control.Storage.Appointments.IsNewAppointment(source)
            End Get
        End Property
        Public ReadOnly Property EditedAppointmentCopy As Appointment
            Get
                Return copy
            End Get
        End Property
        Public ReadOnly Property EditedPattern As Appointment
            Get
                Return If(copy.RecurrenceInfo Is Nothing, Nothing, copy)
            End Get
        End Property

        ' A pattern copy of the edited appointment for the recurrence dialog (a default weekly pattern if it has none).
        Public Function PrepareToRecurrenceEdit() As Appointment
            Sync()
            Dim p = copy.Copy()
            If p.RecurrenceInfo Is Nothing Then p.RecurrenceInfo = RecurrenceInfo.CreateFor(p)
            p.RecurrenceInfo.Start = p.Start : p.Type = AppointmentType.Pattern
            Return p
        End Function
        Public Sub ApplyRecurrence(pattern As Appointment)
            copy.RecurrenceInfo = pattern.RecurrenceInfo.Clone() : copy.Type = AppointmentType.Pattern
            MoveStart(copy.RecurrenceInfo.Start.Date + st)
        End Sub
        Public Sub RemoveRecurrence()
            copy.RecurrenceInfo = Nothing : copy.Type = AppointmentType.Normal
        End Sub
        ' Writes the edited values into the appointment; a new one is added to the storage.
        Public Sub ApplyChanges()
            Sync()
            If copy.RecurrenceInfo IsNot Nothing Then copy.RecurrenceInfo.Start = copy.Start
            Dim isNew = IsNewAppointment
            source.Assign(copy)
            If copy.RecurrenceInfo IsNot Nothing Then source.RecurrenceInfo = copy.RecurrenceInfo.Clone()
            If isNew Then control.Storage.Appointments.Add(source) Else control.Storage.Appointments.Commit(source)
        End Sub
    End Class

    ' Drop-down list of the storage's labels, each with its colour. SelectedIndexChanged fires on user picks only.
    Public Class AppointmentLabelEdit
        Inherits ComboBoxEdit
        Private quiet As Boolean, m_storage As SchedulerStorage
        Public Shadows Event SelectedIndexChanged As EventHandler

        Protected Overrides ReadOnly Property ForceList As Boolean
            Get
                Return True
            End Get
        End Property
        Protected Overrides Function CreateInner() As Control
            Dim cb = CType(MyBase.CreateInner(), ComboBox)
            cb.DrawMode = DrawMode.OwnerDrawFixed
            AddHandler cb.DrawItem, AddressOf DrawItem
            Return cb
        End Function
        Private Sub DrawItem(sender As Object, e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 Then Return
            Dim it = Combo.Items(e.Index), l = TryCast(it, AppointmentLabel)
            Dim r As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, 14, e.Bounds.Height - 4)
            If l IsNot Nothing Then
                Using b As New SolidBrush(l.Color) : e.Graphics.FillRectangle(b, r) : End Using
                e.Graphics.DrawRectangle(Pens.Gray, r)
            End If
            TextRenderer.DrawText(e.Graphics, it.ToString(), e.Font, New Rectangle(r.Right + 4, e.Bounds.Y, e.Bounds.Right - r.Right - 4, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter)
        End Sub
        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            If Not quiet Then RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        Public Property Label As AppointmentLabel
            Get
                Return TryCast(EditValue, AppointmentLabel)
            End Get
            Set(value As AppointmentLabel)
                quiet = True
                Try
                    EditValue = value
                Finally
                    quiet = False
                End Try
            End Set
        End Property
        Public Property Storage As SchedulerStorage
            Get
                Return m_storage
            End Get
            Set(value As SchedulerStorage)
                m_storage = value
                quiet = True
                Try
                    Properties.Items.Clear()
                    If value IsNot Nothing Then Properties.Items.AddRange(value.Appointments.Labels)
                Finally
                    quiet = False
                End Try
            End Set
        End Property
    End Class

    Public Class AppointmentStatusEdit
        Inherits ComboBoxEdit
        Public Property Status As AppointmentStatus
            Get
                Return TryCast(EditValue, AppointmentStatus)
            End Get
            Set(value As AppointmentStatus)
                EditValue = value
            End Set
        End Property
    End Class

    ' Edits a recurrence pattern: type, periodicity, week days / day / month, start and range.
    ' OK saves into the appointment's RecurrenceInfo; "Remove Recurrence" closes with DialogResult.Abort.
    Public Class AppointmentRecurrenceForm
        Inherits XtraForm
        Private ReadOnly ri As RecurrenceInfo, firstDay As DayOfWeek
        Private ReadOnly types(3) As RadioButton, ranges(2) As RadioButton, days(6) As CheckBox
        Private ReadOnly every As New NumericUpDown With {.Minimum = 1, .Maximum = 99}
        Private ReadOnly unit As New Label, dayLbl As New Label With {.Text = "Day"}
        Private ReadOnly dayNum As New NumericUpDown With {.Minimum = 1, .Maximum = 31}
        Private ReadOnly month As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly startDate As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private ReadOnly endDate As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private ReadOnly count As New NumericUpDown With {.Minimum = 1, .Maximum = 999}

        Public Sub New(apt As Appointment, firstDayOfWeek As DayOfWeek)
            ri = apt.RecurrenceInfo : firstDay = firstDayOfWeek
            Text = "Appointment Recurrence" : FormBorderStyle = FormBorderStyle.FixedDialog : MaximizeBox = False : MinimizeBox = False
            ShowInTaskbar = False : StartPosition = FormStartPosition.CenterParent : ClientSize = New Size(430, 262)
            Dim names = {"Daily", "Weekly", "Monthly", "Yearly"}
            Dim pType = Place(New Panel With {.Height = 28}, 0, 4, 430), pRange = Place(New Panel With {.Height = 80}, 0, 140, 105)
            For i = 0 To 3
                types(i) = Place(New RadioButton With {.Text = names(i)}, 10 + i * 80, 4, 78, pType)
                AddHandler types(i).CheckedChanged, Sub() ShowType()
            Next
            Place(New Label With {.Text = "Every"}, 10, 42, 45) : Place(every, 60, 40, 50) : Place(unit, 115, 42, 100)
            Dim dtf = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            For i = 0 To 6
                days(i) = Place(New CheckBox With {.Text = dtf.AbbreviatedDayNames((CInt(firstDay) + i) Mod 7)}, 10 + i * 58, 72, 56)
            Next
            Place(dayLbl, 10, 74, 45) : Place(dayNum, 60, 72, 50) : Place(month, 115, 72, 120)
            month.Items.AddRange(dtf.MonthNames.Take(12).ToArray())
            Place(New Label With {.Text = "Start"}, 10, 112, 45) : Place(startDate, 60, 110, 120)
            ranges(0) = Place(New RadioButton With {.Text = "No end date"}, 10, 2, 95, pRange)
            ranges(1) = Place(New RadioButton With {.Text = "End after"}, 10, 28, 95, pRange) : Place(count, 110, 167, 60) : Place(New Label With {.Text = "occurrences"}, 175, 170, 90)
            ranges(2) = Place(New RadioButton With {.Text = "End by"}, 10, 54, 95, pRange) : Place(endDate, 110, 193, 120)
            Dim ok = Place(New Button With {.Text = "OK", .DialogResult = DialogResult.OK}, 250, 228, 80)
            Dim cn = Place(New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}, 340, 228, 80)
            Place(New Button With {.Text = "Remove Recurrence", .DialogResult = DialogResult.Abort}, 10, 228, 130)
            AcceptButton = ok : CancelButton = cn
            AddHandler ok.Click, AddressOf Save
            ' load the pattern
            types(CInt(ri.Type)).Checked = True : ranges(CInt(ri.Range)).Checked = True
            every.Value = Math.Max(1, Math.Min(99, ri.Periodicity))
            For i = 0 To 6
                days(i).Checked = ((If(ri.WeekDays = 0, 1 << ri.Start.DayOfWeek, ri.WeekDays) >> ((CInt(firstDay) + i) Mod 7)) And 1) = 1
            Next
            dayNum.Value = Math.Max(1, Math.Min(31, ri.DayNumber)) : month.SelectedIndex = Math.Max(0, Math.Min(11, ri.Month - 1))
            startDate.Value = ri.Start.Date : count.Value = Math.Max(1, Math.Min(999, ri.OccurrenceCount))
            endDate.Value = If(ri.End.Date < ri.Start.Date, ri.Start.Date.AddMonths(1), ri.End.Date)
            ShowType()
        End Sub

        Private Function Place(Of T As Control)(c As T, x As Integer, y As Integer, w As Integer, Optional parent As Control = Nothing) As T
            c.Location = New Point(x, y) : c.Width = w
            CType(If(parent, Me), Control).Controls.Add(c)
            Return c
        End Function
        Private Function Checked(r() As RadioButton) As Integer
            Return Array.FindIndex(r, Function(b) b.Checked)
        End Function
        Private Sub ShowType()
            Dim t = Checked(types)
            unit.Text = {"day(s)", "week(s)", "month(s)", "year(s)"}(Math.Max(0, t))
            For Each c In days : c.Visible = (t = 1) : Next
            dayLbl.Visible = (t >= 2) : dayNum.Visible = (t >= 2) : month.Visible = (t = 3)
        End Sub
        Private Sub Save(sender As Object, e As EventArgs)
            ri.Type = CType(Math.Max(0, Checked(types)), RecurrenceType)
            ri.Range = CType(Math.Max(0, Checked(ranges)), RecurrenceRange)
            ri.Periodicity = CInt(every.Value)
            Dim wd = 0
            For i = 0 To 6
                If days(i).Checked Then wd = wd Or (1 << ((CInt(firstDay) + i) Mod 7))
            Next
            ri.WeekDays = If(wd = 0, 1 << startDate.Value.DayOfWeek, wd)
            ri.DayNumber = CInt(dayNum.Value) : ri.Month = month.SelectedIndex + 1
            ri.Start = startDate.Value.Date + ri.Start.TimeOfDay
            ri.OccurrenceCount = CInt(count.Value) : ri.End = endDate.Value.Date
        End Sub
    End Class

    ' Check list of the storage's resources; unchecking one hides its appointments in the scheduler.
    Public Class ResourcesCheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize
        Private m_sc As SchedulerControl, filling As Boolean
        Public Sub New()
            CheckOnClick = True
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property SchedulerControl As SchedulerControl
            Get
                Return m_sc
            End Get
            Set(value As SchedulerControl)
                If m_sc IsNot Nothing Then RemoveHandler m_sc.DataChanged, AddressOf Fill
                m_sc = value
                If value IsNot Nothing Then AddHandler value.DataChanged, AddressOf Fill : Fill(Me, EventArgs.Empty)
            End Set
        End Property
        Private Sub Fill(sender As Object, e As EventArgs)
            filling = True
            Items.Clear()
            If m_sc.Storage IsNot Nothing Then
                For Each r In m_sc.Storage.Resources.Items
                    Items.Add(r, r.Visible)
                Next
            End If
            filling = False
        End Sub
        Protected Overrides Sub OnItemCheck(e As ItemCheckEventArgs)
            MyBase.OnItemCheck(e)
            If filling Then Return
            m_sc.Storage.Resources.SetVisible(CType(Items(e.Index), Resource), e.NewValue = CheckState.Checked)
            m_sc.Invalidate()
        End Sub
    End Class
End Namespace
