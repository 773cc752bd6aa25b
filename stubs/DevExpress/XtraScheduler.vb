' Stand-in for DevExpress.XtraScheduler, data side: appointments read from and written back to DataTable rows
' through field mappings, labels and statuses, recurrence patterns (XML round trip), reminders, storage events.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace DevExpress.XtraScheduler
    Public Enum AppointmentType
        Normal
        Pattern
        Occurrence
    End Enum
    Public Enum RecurrenceRange
        NoEndDate
        OccurrenceCount
        EndByDate
    End Enum
    Public Enum RecurrenceType
        Daily
        Weekly
        Monthly
        Yearly
    End Enum
    Public Enum RemindersFormDefaultAction
        DismissAll
        SnoozeAll
        Custom
    End Enum
    Public Enum SchedulerGroupType
        None
        [Date]
        Resource
    End Enum
    Public Enum SchedulerViewType
        Day
        Week
        Month
        WorkWeek
    End Enum
    Public Enum ToolTipVisibility
        Standard
        Always
        Never
    End Enum
    Public Enum UsedAppointmentType
        None
        All
    End Enum

    Public Class AppointmentLabel
        Public Property Color As Color
        Public Property DisplayName As String
        Public Property MenuCaption As String
        Public Sub New(color As Color, displayName As String)
            Me.New(color, displayName, displayName)
        End Sub
        Public Sub New(color As Color, displayName As String, menuCaption As String)
            Me.Color = color : Me.DisplayName = displayName : Me.MenuCaption = menuCaption
        End Sub
        Public Overrides Function ToString() As String
            Return DisplayName
        End Function
    End Class

    Public Class AppointmentStatus
        Inherits AppointmentLabel
        Public Sub New(color As Color, displayName As String)
            MyBase.New(color, displayName)
        End Sub
    End Class

    Public Class AppointmentCustomFieldMapping
        Public Property Name As String
        Public Property Member As String
        Public Sub New(name As String, member As String)
            Me.Name = name : Me.Member = member
        End Sub
    End Class

    ' Column names of the appointment fields ("" = not mapped).
    Public Class AppointmentMappingInfo
        Public Property Start As String = ""
        Public Property [End] As String = ""
        Public Property Subject As String = ""
        Public Property Location As String = ""
        Public Property Description As String = ""
        Public Property AllDay As String = ""
        Public Property Label As String = ""
        Public Property Status As String = ""
        Public Property Type As String = ""
        Public Property RecurrenceInfo As String = ""
        Public Property ReminderInfo As String = ""
        Public Property ResourceId As String = ""
        Friend Function Key() As String
            Return String.Join("|", Start, [End], Subject, Location, Description, AllDay, Label, Status, Type, RecurrenceInfo, ReminderInfo, ResourceId)
        End Function
    End Class

    Public Class ResourceMappingInfo
        Public Property Id As String = ""
        Public Property Caption As String = ""
    End Class

    Public Class TimeRuler
    End Class

    Public Class Appointment
        Friend m_start, m_end As Date
        Friend Row As DataRow
        Friend Pattern As Appointment ' set on occurrences shown by the control
        Friend AlertTime As Date?     ' explicit alert time read from ReminderInfo
        Public Property Subject As String = ""
        Public Property Location As String = ""
        Public Property Description As String = ""
        Public Property AllDay As Boolean
        Public Property LabelId As Integer
        Public Property StatusId As Integer
        Public Property Type As AppointmentType
        Public Property RecurrenceInfo As RecurrenceInfo
        Public Property HasReminder As Boolean
        Public Property ReminderTimeBeforeStart As TimeSpan = TimeSpan.FromMinutes(15)
        Public Property ResourceId As Object

        ' Moving the start keeps the duration.
        Public Property Start As Date
            Get
                Return m_start
            End Get
            Set(value As Date)
                m_end = value + (m_end - m_start) : m_start = value
            End Set
        End Property
        Public Property [End] As Date
            Get
                Return m_end
            End Get
            Set(value As Date)
                m_end = value
            End Set
        End Property
        Public ReadOnly Property Duration As TimeSpan
            Get
                Return m_end - m_start
            End Get
        End Property
        Public ReadOnly Property IsRecurring As Boolean
            Get
                Return Type <> AppointmentType.Normal
            End Get
        End Property
        ' Value of a column of the appointment's data row (Nothing when it has none).
        Public Function GetValue(storage As SchedulerStorage, field As String) As Object
            If Row Is Nothing OrElse Row.RowState = DataRowState.Deleted OrElse Row.RowState = DataRowState.Detached OrElse Not Row.Table.Columns.Contains(field) Then Return Nothing
            Return Row(field)
        End Function
        Friend ReadOnly Property LastDay As Date
            Get
                Return If(m_end > m_start, m_end.AddTicks(-1).Date, m_start.Date)
            End Get
        End Property
        Friend Function Alert() As Date
            Return If(AlertTime, m_start - ReminderTimeBeforeStart)
        End Function
        Friend Function Copy() As Appointment
            Dim a = CType(MemberwiseClone(), Appointment)
            If RecurrenceInfo IsNot Nothing Then a.RecurrenceInfo = RecurrenceInfo.Clone()
            Return a
        End Function
        ' Takes the edited values of src (not its row).
        Friend Sub Assign(src As Appointment)
            m_start = src.m_start : m_end = src.m_end : Subject = src.Subject : Location = src.Location
            Description = src.Description : AllDay = src.AllDay : LabelId = src.LabelId : StatusId = src.StatusId
            Type = src.Type : RecurrenceInfo = src.RecurrenceInfo : HasReminder = src.HasReminder
            ReminderTimeBeforeStart = src.ReminderTimeBeforeStart : AlertTime = Nothing
        End Sub
    End Class

    Friend Module SchedXml
        Function Attrs(s As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each m As Match In Regex.Matches(If(s, ""), "(\w+)\s*=\s*""([^""]*)""")
                d(m.Groups(1).Value) = m.Groups(2).Value
            Next
            Return d
        End Function
        Function ParseDate(s As String) As Date?
            Dim d As Date
            s = Regex.Replace(s.Trim(), "\s+", " ")
            If Date.TryParseExact(s, {"s", "MM/dd/yyyy HH:mm:ss", "MM-dd-yyyy HH:mm:ss", "MM.dd.yyyy HH:mm:ss", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm:ss tt"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
               Date.TryParse(s, d) OrElse Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function
        Function EnumVal(t As Type, s As String) As Object
            Dim i As Integer
            If Integer.TryParse(s, i) Then Return [Enum].ToObject(t, i)
            Return [Enum].Parse(t, s, True)
        End Function
    End Module

    Public Class RecurrenceInfo
        Public Property Type As RecurrenceType = RecurrenceType.Weekly
        Public Property Range As RecurrenceRange
        Public Property Start As Date
        Public Property [End] As Date
        Public Property Periodicity As Integer = 1
        Public Property OccurrenceCount As Integer = 10
        Public Property WeekDays As Integer ' bit per DayOfWeek (1 = Sunday)
        Public Property DayNumber As Integer = 1
        Public Property Month As Integer = 1

        Friend Shared Function CreateFor(a As Appointment) As RecurrenceInfo
            Return New RecurrenceInfo With {.Start = a.Start, .[End] = a.Start.Date.AddMonths(1), .WeekDays = 1 << a.Start.DayOfWeek, .DayNumber = a.Start.Day, .Month = a.Start.Month}
        End Function
        Friend Function Clone() As RecurrenceInfo
            Return CType(MemberwiseClone(), RecurrenceInfo)
        End Function

        Public Function ToXml() As String
            Return String.Format(CultureInfo.InvariantCulture, "<RecurrenceInfo Type=""{0}"" Range=""{1}"" Start=""{2:s}"" End=""{3:s}"" Periodicity=""{4}"" OccurrenceCount=""{5}"" WeekDays=""{6}"" DayNumber=""{7}"" Month=""{8}"" />",
                                 CInt(Type), CInt(Range), Start, [End], Periodicity, OccurrenceCount, WeekDays, DayNumber, Month)
        End Function
        Public Shared Function FromXml(xml As String) As RecurrenceInfo
            Dim a = Attrs(xml)
            If a.Count = 0 Then Return Nothing
            Dim r As New RecurrenceInfo
            For Each kv In a
                Select Case kv.Key.ToLowerInvariant()
                    Case "type" : r.Type = CType(EnumVal(GetType(RecurrenceType), kv.Value), RecurrenceType)
                    Case "range" : r.Range = CType(EnumVal(GetType(RecurrenceRange), kv.Value), RecurrenceRange)
                    Case "start" : r.Start = If(ParseDate(kv.Value), r.Start)
                    Case "end" : r.End = If(ParseDate(kv.Value), r.End)
                    Case "periodicity" : r.Periodicity = CInt(kv.Value)
                    Case "occurrencecount" : r.OccurrenceCount = CInt(kv.Value)
                    Case "weekdays" : r.WeekDays = CInt(kv.Value)
                    Case "daynumber" : r.DayNumber = CInt(kv.Value)
                    Case "month" : r.Month = CInt(kv.Value)
                End Select
            Next
            Return r
        End Function

        Private Function Matches(d As Date) As Boolean
            Dim s = Start.Date, p = Math.Max(1, Periodicity)
            Select Case Type
                Case RecurrenceType.Daily
                    Return (d - s).Days Mod p = 0
                Case RecurrenceType.Weekly
                    Dim wk = (d - s.AddDays(-CInt(s.DayOfWeek))).Days \ 7
                    Return wk Mod p = 0 AndAlso ((If(WeekDays = 0, 1 << s.DayOfWeek, WeekDays) >> d.DayOfWeek) And 1) = 1
                Case RecurrenceType.Monthly
                    Return ((d.Year - s.Year) * 12 + d.Month - s.Month) Mod p = 0 AndAlso d.Day = Math.Min(DayNumber, Date.DaysInMonth(d.Year, d.Month))
                Case Else
                    Return (d.Year - s.Year) Mod p = 0 AndAlso d.Month = Month AndAlso d.Day = Math.Min(DayNumber, Date.DaysInMonth(d.Year, d.Month))
            End Select
        End Function
        ' Days in [d1, d2) on which the pattern occurs.
        Friend Function Dates(d1 As Date, d2 As Date) As List(Of Date)
            Dim r As New List(Of Date), n = 0, d = Start.Date
            While d < d2
                If Range = RecurrenceRange.EndByDate AndAlso d > [End].Date Then Exit While
                If Matches(d) Then
                    n += 1
                    If Range = RecurrenceRange.OccurrenceCount AndAlso n > OccurrenceCount Then Exit While
                    If d >= d1 Then r.Add(d)
                End If
                d = d.AddDays(1)
            End While
            Return r
        End Function

        Public Shared Function GetDescription(apt As Appointment, firstDayOfWeek As DayOfWeek) As String
            Dim ri = apt.RecurrenceInfo, p = Math.Max(1, ri.Periodicity), s As String
            Dim dtf = CultureInfo.CurrentCulture.DateTimeFormat
            Select Case ri.Type
                Case RecurrenceType.Daily
                    s = If(p = 1, "every day", "every " & p & " days")
                Case RecurrenceType.Weekly
                    Dim names As New List(Of String)
                    For i = 0 To 6
                        Dim wd = (CInt(firstDayOfWeek) + i) Mod 7
                        If ((If(ri.WeekDays = 0, 1 << ri.Start.DayOfWeek, ri.WeekDays) >> wd) And 1) = 1 Then names.Add(dtf.DayNames(wd))
                    Next
                    s = If(p = 1, "every ", "every " & p & " weeks on ") & String.Join(", ", names)
                Case RecurrenceType.Monthly
                    s = "day " & ri.DayNumber & " of every " & If(p = 1, "month", p & " months")
                Case Else
                    s = If(p = 1, "every ", "every " & p & " years on ") & dtf.MonthNames(ri.Month - 1) & " " & ri.DayNumber
            End Select
            s &= " effective " & ri.Start.ToShortDateString()
            If ri.Range = RecurrenceRange.EndByDate Then s &= " until " & ri.End.ToShortDateString()
            If ri.Range = RecurrenceRange.OccurrenceCount Then s &= " for " & ri.OccurrenceCount & " occurrences"
            If Not apt.AllDay Then s &= " from " & apt.Start.ToShortTimeString() & " to " & apt.End.ToShortTimeString()
            Return s
        End Function
    End Class

    Public Class PersistentObjectsEventArgs
        Inherits EventArgs
        Public ReadOnly Property Objects As New List(Of Object)
        Public Sub New(obj As Object)
            Objects.Add(obj)
        End Sub
    End Class

    Public Class ReminderAlertNotification
        Public ReadOnly Property Appointment As Appointment
        Public ReadOnly Property AlertTime As Date
        Public Property Handled As Boolean
        Public Sub New(apt As Appointment, time As Date)
            Appointment = apt : AlertTime = time
        End Sub
    End Class

    Public Class ReminderEventArgs
        Inherits EventArgs
        Public ReadOnly Property AlertNotifications As New List(Of ReminderAlertNotification)
    End Class

    Public Class AppointmentStorage
        Private ReadOnly owner As SchedulerStorage
        Private ReadOnly list As New List(Of Appointment)
        Private src As Object, member As String = "", loadedKey As String
        Public ReadOnly Property Mappings As New AppointmentMappingInfo
        Public ReadOnly Property CustomFieldMappings As New List(Of AppointmentCustomFieldMapping)
        Public ReadOnly Property Labels As New List(Of AppointmentLabel)
        Public ReadOnly Property Statuses As New List(Of AppointmentStatus) From {New AppointmentStatus(Color.White, "Free"),
            New AppointmentStatus(Color.LightSkyBlue, "Tentative"), New AppointmentStatus(Color.RoyalBlue, "Busy"), New AppointmentStatus(Color.MediumPurple, "Out Of Office")}

        Friend Sub New(owner As SchedulerStorage)
            Me.owner = owner
        End Sub
        Public Property DataSource As Object
            Get
                Return src
            End Get
            Set(value As Object)
                src = value : Reload()
            End Set
        End Property
        Public Property DataMember As String
            Get
                Return member
            End Get
            Set(value As String)
                member = If(value, "") : Reload()
            End Set
        End Property
        Friend Sub Reload()
            loadedKey = Nothing : owner.OnChanged()
        End Sub

        Friend Shared Function TableOf(src As Object, member As String) As DataTable
            If TypeOf src Is DataTable Then Return CType(src, DataTable)
            If TypeOf src Is DataView Then Return CType(src, DataView).Table
            Dim ds = TryCast(src, DataSet)
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
            Return If(ds.Tables.Contains(member), ds.Tables(member), ds.Tables(0))
        End Function
        Friend Shared Function Value(r As DataRow, col As String) As Object
            If col = "" OrElse Not r.Table.Columns.Contains(col) Then Return Nothing
            Dim v = r(col)
            Return If(IsDBNull(v), Nothing, v)
        End Function
        Private Shared Sub Put(r As DataRow, col As String, v As Object)
            If col = "" OrElse Not r.Table.Columns.Contains(col) Then Return
            Dim nv As Object = If(v Is Nothing, DBNull.Value, Convert.ChangeType(v, r.Table.Columns(col).DataType))
            If Not nv.Equals(r(col)) Then r(col) = nv
        End Sub

        ' The appointments of the data source rows (read again after the source, member or mappings change).
        Public ReadOnly Property Items As List(Of Appointment)
            Get
                Dim k = Mappings.Key() & "|" & member
                If k <> loadedKey Then
                    loadedKey = k : list.Clear()
                    Dim t = TableOf(src, member)
                    If t IsNot Nothing Then
                        For Each r As DataRow In t.Rows
                            If r.RowState <> DataRowState.Deleted Then list.Add(ReadRow(r))
                        Next
                    End If
                End If
                Return list
            End Get
        End Property

        Private Function ReadRow(r As DataRow) As Appointment
            Dim m = Mappings, a As New Appointment With {.Row = r}
            a.m_start = CDate(If(Value(r, m.Start), Date.Today))
            a.m_end = CDate(If(Value(r, m.End), a.m_start))
            a.Subject = CStr(If(Value(r, m.Subject), "")) : a.Location = CStr(If(Value(r, m.Location), ""))
            a.Description = CStr(If(Value(r, m.Description), ""))
            a.AllDay = CBool(If(Value(r, m.AllDay), False))
            a.LabelId = CInt(If(Value(r, m.Label), 0)) : a.StatusId = CInt(If(Value(r, m.Status), 0))
            a.RecurrenceInfo = RecurrenceInfo.FromXml(CStr(If(Value(r, m.RecurrenceInfo), "")))
            a.Type = If(a.RecurrenceInfo Is Nothing, AppointmentType.Normal, AppointmentType.Pattern)
            a.ResourceId = Value(r, m.ResourceId)
            Dim rinfo = CStr(If(Value(r, m.ReminderInfo), ""))
            If rinfo.Contains("<Reminder") Then
                a.HasReminder = True
                Dim mt = Regex.Match(rinfo, "TimeBeforeStart\s*=\s*""?([0-9:.]+)")
                Dim ts As TimeSpan
                If mt.Success AndAlso TimeSpan.TryParse(mt.Groups(1).Value, ts) Then a.ReminderTimeBeforeStart = ts
                mt = Regex.Match(rinfo, "AlertTime\s*=\s*(?:""([^""]*)""|(.*?)\s+TimeBeforeStart)")
                If mt.Success Then a.AlertTime = ParseDate(mt.Groups(1).Value & mt.Groups(2).Value)
            End If
            Return a
        End Function

        Private Sub WriteRow(a As Appointment, r As DataRow)
            Dim m = Mappings
            Put(r, m.Start, a.Start) : Put(r, m.End, a.End) : Put(r, m.Subject, a.Subject) : Put(r, m.Location, a.Location)
            Put(r, m.Description, a.Description) : Put(r, m.AllDay, a.AllDay) : Put(r, m.Label, a.LabelId)
            Put(r, m.Status, a.StatusId) : Put(r, m.Type, CInt(a.Type))
            Put(r, m.RecurrenceInfo, a.RecurrenceInfo?.ToXml())
            Put(r, m.ReminderInfo, If(a.HasReminder, String.Format(CultureInfo.InvariantCulture, "<Reminder AlertTime=""{0:MM/dd/yyyy HH:mm:ss}"" TimeBeforeStart=""{1}"" />", a.Alert(), a.ReminderTimeBeforeStart), Nothing))
            If a.ResourceId IsNot Nothing Then Put(r, m.ResourceId, a.ResourceId)
        End Sub

        Public Function IsNewAppointment(apt As Appointment) As Boolean
            Return Not Items.Contains(If(apt.Pattern, apt))
        End Function
        ' Adds a new row for apt and raises AppointmentsInserted.
        Public Sub Add(apt As Appointment)
            Dim t = TableOf(src, member)
            Items.Add(apt)
            If t IsNot Nothing Then
                Dim r = t.NewRow()
                WriteRow(apt, r) : t.Rows.Add(r) : apt.Row = r
            End If
            owner.Fire(1, apt)
            If apt.Row IsNot Nothing AndAlso apt.Row.RowState <> DataRowState.Detached Then apt.ResourceId = Value(apt.Row, Mappings.ResourceId)
        End Sub
        ' Deletes apt's row and raises AppointmentsDeleted.
        Public Sub Remove(apt As Appointment)
            Items.Remove(apt)
            If apt.Row IsNot Nothing AndAlso apt.Row.RowState <> DataRowState.Deleted AndAlso apt.Row.RowState <> DataRowState.Detached Then apt.Row.Delete()
            owner.Fire(3, apt)
        End Sub
        ' Writes apt's values to its row and raises AppointmentsChanged.
        Friend Sub Commit(apt As Appointment)
            If apt.Row IsNot Nothing AndAlso apt.Row.RowState <> DataRowState.Deleted AndAlso apt.Row.RowState <> DataRowState.Detached Then WriteRow(apt, apt.Row)
            owner.Fire(2, apt)
        End Sub
    End Class

    Public Class Resource
        Public Property Id As Object
        Public Property Caption As String
        Public Property Visible As Boolean = True
        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    Public Class ResourceStorage
        Private ReadOnly owner As SchedulerStorage
        Private src As Object, member As String = ""
        Private ReadOnly hidden As New HashSet(Of String)
        Public ReadOnly Property Mappings As New ResourceMappingInfo
        Friend Sub New(owner As SchedulerStorage)
            Me.owner = owner
        End Sub
        Public Property DataSource As Object
            Get
                Return src
            End Get
            Set(value As Object)
                src = value : owner.OnChanged()
            End Set
        End Property
        Public Property DataMember As String
            Get
                Return member
            End Get
            Set(value As String)
                member = If(value, "") : owner.OnChanged()
            End Set
        End Property
        ' The resources of the data source rows, read on each call.
        Public ReadOnly Property Items As List(Of Resource)
            Get
                Dim l As New List(Of Resource), t = AppointmentStorage.TableOf(src, member)
                If t Is Nothing Then Return l
                For Each r As DataRow In t.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    Dim id = AppointmentStorage.Value(r, Mappings.Id)
                    If id Is Nothing Then Continue For
                    l.Add(New Resource With {.Id = id, .Caption = CStr(If(AppointmentStorage.Value(r, Mappings.Caption), "")), .Visible = Not hidden.Contains(id.ToString())})
                Next
                Return l
            End Get
        End Property
        Friend Sub SetVisible(r As Resource, visible As Boolean)
            r.Visible = visible
            If visible Then hidden.Remove(r.Id.ToString()) Else hidden.Add(r.Id.ToString())
        End Sub
        Friend Function IsHidden(id As Object) As Boolean
            Return id IsNot Nothing AndAlso hidden.Contains(id.ToString())
        End Function
    End Class

    ' Holds appointments and resources; a timer raises ReminderAlert when a reminder comes due.
    Public Class SchedulerStorage
        Inherits Component
        Implements ISupportInitialize
        Private WithEvents timer As New Timer With {.Interval = 15000, .Enabled = True}
        Private lastCheck As Date = Now
        Public ReadOnly Property Appointments As AppointmentStorage
        Public ReadOnly Property Resources As ResourceStorage
        Public Event AppointmentsInserted As EventHandler(Of PersistentObjectsEventArgs)
        Public Event AppointmentsChanged As EventHandler(Of PersistentObjectsEventArgs)
        Public Event AppointmentsDeleted As EventHandler(Of PersistentObjectsEventArgs)
        Public Event ReminderAlert As EventHandler(Of ReminderEventArgs)
        Friend Event Changed As EventHandler

        Public Sub New()
            Appointments = New AppointmentStorage(Me) : Resources = New ResourceStorage(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        ' Reads the appointments again from the data source.
        Public Sub RefreshData()
            Appointments.Reload()
        End Sub
        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Friend Sub Fire(kind As Integer, apt As Appointment)
            Dim e As New PersistentObjectsEventArgs(apt)
            Select Case kind
                Case 1 : RaiseEvent AppointmentsInserted(Me, e)
                Case 2 : RaiseEvent AppointmentsChanged(Me, e)
                Case Else : RaiseEvent AppointmentsDeleted(Me, e)
            End Select
            OnChanged()
        End Sub

        Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
            Dim t = Now, a As New ReminderEventArgs
            For Each apt In Appointments.Items
                If apt.HasReminder AndAlso apt.Type = AppointmentType.Normal AndAlso apt.Alert() > lastCheck AndAlso apt.Alert() <= t Then
                    a.AlertNotifications.Add(New ReminderAlertNotification(apt, apt.Alert()))
                End If
            Next
            lastCheck = t
            If a.AlertNotifications.Count = 0 Then Return
            RaiseEvent ReminderAlert(Me, a)
            Dim s = String.Join(vbCrLf, From n In a.AlertNotifications Where Not n.Handled Select n.Appointment.Start.ToString("g") & "  " & n.Appointment.Subject)
            If s <> "" Then MessageBox.Show(s, "Reminder", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
