' Lets the user edit a single scheduler appointment and write it back through a
' MyAppointmentFormController built over the SchedulerControl and the appointment. UpdateForm
' copies the controller's values into the editors, and btnOK_Click writes the edited values back
' and calls ApplyChanges. A nesting counter, suspendUpdateCount, makes the editor change handlers
' ignore values that the code itself is loading, so only user edits reach the controller.
' Recurrence is edited on a cloned pattern in a modal AppointmentRecurrenceForm. The reminder
' offset is kept as a cmbReminder1 index, and a popup menu of bar check items, filtered by the
' label text, picks a subtype that is also built into the subject.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Localization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel


Public Class FormApp

    ''' <summary>
    ''' Scheduler whose storage supplies the statuses and labels, and whose options supply
    ''' recurrence support and the first day of the week.
    ''' </summary>
    Private control As SchedulerControl
    Private apt As Appointment
    Private openRecurrenceForm As Boolean = False
    ''' <summary>
    ''' Holds the values being edited. The date and time handlers write to it directly, and
    ''' btnOK_Click writes the rest before ApplyChanges.
    ''' </summary>
    Public controller As MyAppointmentFormController
    ''' <summary>
    ''' Nesting depth of SuspendUpdate calls. While it is above zero, the change handlers skip
    ''' writing to the controller and UpdateIntervalControls does nothing.
    ''' </summary>
    Private suspendUpdateCount As Integer
    ''' <summary>
    ''' The controller is created first, so it already exists when InitializeComponent fires editor
    ''' events. Those events arrive while suspended, so they leave the controller untouched.
    ''' </summary>
    Public Sub New(ByVal control As SchedulerControl, ByVal apt As Appointment, ByVal openRecurrenceForm As Boolean)
        Me.openRecurrenceForm = openRecurrenceForm
        Me.controller = New MyAppointmentFormController(control, apt)
        Me.apt = apt
        Me.control = control
        SuspendUpdate()
        Try
            InitializeComponent()
        Finally
            ResumeUpdate()
        End Try
        ' z only receives the text. The ToString call is a probe: it throws when RecurrenceInfo is
        ' Nothing, which marks the appointment as non-recurring.
        Dim z As Object

        Try
            z = apt.RecurrenceInfo.ToString
            hasrecurrence = True
        Catch ex As Exception
            hasrecurrence = False
        End Try

        ' Called after ResumeUpdate, so the counter is back at zero and UpdateForm's own closing
        ' call to UpdateIntervalControls runs.
        UpdateForm()
    End Sub
    ''' <summary>
    ''' Set just before ShowRecurrenceForm retries itself after a failure. On that retry the cloned
    ''' pattern is forced to Yearly, and the flag is then cleared.
    ''' </summary>
    Dim er As Boolean = False
    ''' <summary>
    ''' When True, UpdateForm disables the reminder checkbox and unchecking all-day does not
    ''' re-enable it. ShowRecurrenceForm sets it on apply and clears it on removal.
    ''' </summary>
    Dim hasrecurrence As Boolean = False
#Region "Update"
    ''' <summary>
    ''' True between a SuspendUpdate and its matching ResumeUpdate, including nested pairs.
    ''' </summary>
    Protected ReadOnly Property IsUpdateSuspended() As Boolean
        Get
            Return suspendUpdateCount > 0
        End Get
    End Property
    ''' <summary>
    ''' Opens the recurrence dialog on a clone of the pattern, so nothing reaches the appointment
    ''' unless the dialog returns OK or Abort.
    ''' </summary>
    Private Sub ShowRecurrenceForm()
        ' er is cleared before the dialog opens, so it cannot be read in the catch. The value
        ' taken at entry tells the catch whether this call is already the retry, which limits the
        ' retries to one.
        Dim retried As Boolean = er
        Try
            ' Without recurrence support there is no dialog, and the interval controls are not
            ' refreshed.
            If Not Me.control.SupportsRecurrence Then
                Return
            End If
            ' Snapshot taken before any change. It is compared after ApplyRecurrence to decide
            ' whether the editors need reloading.
            Dim clonedAppointment As Appointment = controller.EditedAppointmentCopy
            Dim pattern As Appointment = controller.EditedPattern
            Dim clonedPattern As Appointment = controller.PrepareToRecurrenceEdit()
            ' The range is reset to EndByDate every time the dialog opens, whatever range the
            ' pattern had.
            clonedPattern.RecurrenceInfo.Range = RecurrenceRange.EndByDate

            If er = True Then
                er = False
                clonedPattern.RecurrenceInfo.Type = RecurrenceType.Yearly
            End If

            ' The dialog lays out weeks by the scheduler's FirstDayOfWeek option and takes its
            ' look and feel from this form.
            Dim form As AppointmentRecurrenceForm = New AppointmentRecurrenceForm(clonedPattern, Me.control.OptionsView.FirstDayOfWeek)
            form.LookAndFeel.ParentLookAndFeel = LookAndFeel.ParentLookAndFeel
            ' The result is read before Dispose, so disposing the dialog does not affect the
            ' branch taken.
            Dim result As DialogResult = form.ShowDialog(Me)
            form.Dispose()
            ' Abort is treated as removing recurrence. hasrecurrence is cleared, which lets the
            ' all-day handler re-enable the reminder again.
            If result = Windows.Forms.DialogResult.Abort Then
                controller.RemoveRecurrence()
                hasrecurrence = False
            ElseIf result <> Windows.Forms.DialogResult.Cancel Then
                ' For non-daily types, Start and End are compared as month/day/year text, so only
                ' the calendar day counts. A start at 09:00 and an end at 17:00 on the same day
                ' match and show the A208 message, but the pattern is still applied.
                If clonedPattern.RecurrenceInfo.Type <> RecurrenceType.Daily Then
                    If Format(clonedPattern.RecurrenceInfo.Start, "MM/dd/yyyy") = Format(clonedPattern.RecurrenceInfo.End, "MM/dd/yyyy") Then
                        MyCon.InformationMessage(Message("A208"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    End If
                End If
                controller.ApplyRecurrence(clonedPattern)
                ' The editors are reloaded only when applying changed the appointment copy.
                If Not Object.Equals(controller.EditedAppointmentCopy, clonedAppointment) Then
                    UpdateForm()
                End If
                ' A recurring appointment gets no reminder from this form: the checkbox is cleared
                ' and locked.
                Me.chkReminder.Checked = False
                Me.chkReminder.Enabled = False
                hasrecurrence = True
            End If
            ' Reached after OK, Abort and Cancel alike, so the interval editors always reflect the
            ' controller after the dialog closes.
            optimizeMemory()
            UpdateIntervalControls()
        Catch ex As Exception
            ' On any failure the message is shown and the dialog reopens once with er set. If that
            ' attempt fails too, only the message is shown.
            MyCon.InformationMessage(Message("A209"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            If Not retried Then
                er = True
                ShowRecurrenceForm()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the date, time and reminder editors from the controller. It suspends updates while
    ''' doing so, so the handlers fired by those assignments do not write back or recurse.
    ''' </summary>
    Public Sub UpdateIntervalControls()
        If IsUpdateSuspended Then Return
        SuspendUpdate()
        Try
            ' Each controller value passes through ToString and CDate. A TimeSpan such as 09:30:00
            ' becomes a Date carrying only that time of day.
            Me.dtStart.EditValue = CDate(controller.StartDate.ToString)
            ' The end date picker cannot be set before the current start date. This minimum is
            ' refreshed every time the start changes.
            Me.dtEnd.Properties.MinValue = CDate(controller.StartDate.ToString)
            Me.dtEnd.EditValue = CDate(controller.EndDate.ToString)

            Me.timeStart.EditValue = CDate(controller.StartTime.ToString)
            Me.timeEnd.EditValue = CDate(controller.EndTime.ToString)
            ' All-day appointments keep both time editors disabled.
            Me.timeStart.Enabled = Not controller.AllDay
            Me.timeEnd.Enabled = Not controller.AllDay
            setReminderTime(controller.ReminderTimeBeforeStart)
        Finally
            ResumeUpdate()
        End Try
    End Sub
    ''' <summary>
    ''' The counter stops at zero, so an extra ResumeUpdate cannot drive it negative and hide a
    ''' later suspension.
    ''' </summary>
    Protected Sub ResumeUpdate()
        If suspendUpdateCount > 0 Then
            suspendUpdateCount -= 1
        End If
    End Sub

    ''' <summary>
    ''' Storage collection that UpdateForm indexes by the controller's StatusId and LabelId.
    ''' </summary>
    Protected ReadOnly Property Appointments() As AppointmentStorage
        Get
            Return control.Storage.Appointments
        End Get
    End Property

    ''' <summary>
    ''' Maps a reminder offset to a cmbReminder1 index. Minutes-only offsets of 5 to 30 in steps of
    ''' 5 give indices 1 to 6. Whole hours 1 to 11 give indices 7 to 17. Anything else gives 0. The
    ''' index must follow the item order, whose text btnOK_Click parses back.
    ''' </summary>
    Private Sub setReminderTime(ByVal time As TimeSpan)

        ' TimeSpan text has the form hh:mm:ss, so part 0 is hours and part 1 is minutes. An offset
        ' of 00:15:00 splits into "00", "15" and "00".
        Dim allTimes As Object = Split(time.ToString, ":")
        Dim els As Integer
        Dim at As Integer ' Add time

        ' Minutes set and hours zero. For 00:15:00, Case 15 gives index 3. An unlisted value such
        ' as 45 leaves at at 0.
        If Val(allTimes(1)) <> 0 And Val(allTimes(0)) = 0 Then
            Select Case CInt(allTimes(1))
                Case 5
                    at = 1
                Case 10
                    at = 2
                Case 15
                    at = 3
                Case 20
                    at = 4
                Case 25
                    at = 5
                Case 30
                    at = 6
            End Select
            cmbReminder1.SelectedIndex = at
        ElseIf Val(allTimes(0)) <> 0 And Val(allTimes(1)) = 0 Then
            Select Case CInt(allTimes(0))
                Case 1
                    at = 7
                Case 2
                    at = 8
                Case 3
                    at = 9
                Case 4
                    at = 10
                Case 5
                    at = 11
                Case 6
                    at = 12
                Case 7
                    at = 13
                Case 8
                    at = 14
                Case 9
                    at = 15
                Case 10
                    at = 16
                Case 11
                    at = 17
            End Select
            cmbReminder1.SelectedIndex = at
        Else
            cmbReminder1.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Validates the subject, copies every editor into the controller, derives the reminder from
    ''' the selected combo text, records reminder and recurrence values in the QueryString
    ''' variables, then applies and closes. Any exception shows its message and leaves the form
    ''' open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' An empty subject stops the save before anything is written to the controller.
            If Me.txSubject.Text = "" Then
                MyCon.InformationMessage("Please Enter Subject Name ", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.txSubject.Focus()
                Exit Sub
            Else
                ' Subject and description pass through ReplaceStr before storage. Location is
                ' taken as is from the subtype button text.
                controller.Subject = ReplaceStr(Me.txSubject.Text)
            End If
            controller.SetLabel(edLabel.Label)
            controller.StartDate = dtStart.DateTime
            controller.StartTime = timeStart.Time.TimeOfDay
            controller.EndDate = dtEnd.DateTime
            controller.EndTime = timeEnd.Time.TimeOfDay
            controller.AllDay = checkAllDay.Checked
            controller.Location = ButtSubtype.Text
            controller.Description = ReplaceStr(memDesc.Text)

            Dim allTime As Object = Split(timeStart.Text, ":")
            Dim min As Integer = 0
            Dim hour As Integer = 0


            ' The number before the first "m" in the item text is taken as minutes. For an item
            ' "15 min", IndexOf gives 3, so Mid takes "15 " and Trim and CInt give 15. A position
            ' of 0 or -1 means no minutes.
            If cmbReminder1.SelectedItem.ToString.IndexOf("m") > 0 Then
                min = CInt(Mid(cmbReminder1.SelectedItem, 1, cmbReminder1.SelectedItem.ToString.IndexOf("m")).Trim)
            End If

            ' Hours are parsed the same way from the text before the first "h". An item "1 h"
            ' gives 1. If no item is selected, SelectedItem is Nothing and the catch shows the
            ' error.
            If cmbReminder1.SelectedItem.ToString.IndexOf("h") > 0 Then
                hour = CInt(Mid(cmbReminder1.SelectedItem, 1, cmbReminder1.SelectedItem.ToString.IndexOf("h")).Trim)
            End If

            ' The reminder clock time is the start time minus the offset. A start of 09:00 with a
            ' 15-minute offset gives 08:45.
            Dim TempA As Date = timeStart.Time
            If hour > 0 Then
                TempA = TempA.AddHours(-hour)
            End If
            If min > 0 Then
                TempA = TempA.AddMinutes(-min)
            End If


            If Me.chkReminder.CheckState = CheckState.Checked Then
                ' The offset is stored as a TimeSpan of hours and minutes. Seconds are always 0.
                Dim TS As TimeSpan = New TimeSpan(hour, min, 0)
                controller.HasReminder = True
                controller.ReminderTimeBeforeStart = TS
                Me.ReminderTime.Time = CDate(TempA.ToString)
                QueryString = Me.ReminderTime.Time
                Dim TextTime As String
                ' Zero-padded offset text. A one-hour offset gives "01:00:00", and a five-minute
                ' offset gives "00:05:00".
                TextTime = Format(hour, "0#") & ":" & Format(min, "0#") & ":" & "00"

                QueryString3 = TextTime
                ' Only the date part of the start is recorded, as text.
                QueryString2 = dtStart.DateTime.Date.ToString
            Else
                controller.HasReminder = False
            End If

            ' The recurrence XML is captured before ApplyChanges, from the pattern that
            ' PrepareToRecurrenceEdit returns.
            QueryString1 = controller.PrepareToRecurrenceEdit.RecurrenceInfo.ToXml
            controller.ApplyChanges()
            Me.Close()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the time text at colons, adds min to the minutes part only when type is "m", and
    ''' rejoins the three parts. The string result is converted to the TimeSpan return type.
    ''' </summary>
    Private Function TimeADD(ByVal Time As String, ByVal min As Integer, ByVal type As String) As TimeSpan
        Dim tmp As Integer

        Dim allTime As Object = Split(Time, ":")
        If type = "m" Then
            tmp = allTime(1)
            allTime(1) = tmp + min
        End If
        Dim Span1 As New TimeSpan(10, 10, 10)
        TimeADD = allTime(0) & ":" & allTime(1) & ":" & allTime(2)
    End Function
    ''' <summary>
    ''' Loads every editor from the controller while suspended, so none of the change handlers write
    ''' the values straight back.
    ''' </summary>
    Public Sub UpdateForm()
        SuspendUpdate()
        Try
            Me.txSubject.Text = controller.Subject
            ' Status and label objects come from the scheduler storage, indexed by the
            ' controller's ids.
            Me.edStatus.Status = Appointments.Statuses(controller.StatusId)
            Me.edLabel.Label = Appointments.Labels(controller.LabelId)

            ButtSubtype.Text = controller.Location
            memDesc.Text = controller.Description
            dtStart.DateTime = controller.StartDate
            dtEnd.DateTime = controller.EndDate
            ' A TimeSpan is shown in a time editor by adding its ticks to DateTime.MinValue. A
            ' start of 09:30 becomes a Date at 09:30 on the minimum day.
            timeStart.Time = DateTime.MinValue.AddTicks(controller.StartTime.Ticks)
            timeEnd.Time = DateTime.MinValue.AddTicks(controller.EndTime.Ticks)


            ' The reminder editor starts at the start time. btnOK_Click recomputes it from the
            ' offset when a reminder is saved.
            ReminderTime.Time = DateTime.MinValue.AddTicks(controller.StartTime.Ticks)

            Me.checkAllDay.Checked = controller.AllDay
            ' All-day disables the time editors, the reminder and the all-day checkbox itself, so
            ' it cannot be unchecked from this form.
            If Me.checkAllDay.Checked Then
                Me.timeStart.Enabled = False
                Me.timeEnd.Enabled = False
                Me.chkReminder.Enabled = False
                Me.checkAllDay.Enabled = False
            End If
            ' Recurring appointments keep the reminder checkbox disabled, even when they are not
            ' all-day.
            If hasrecurrence = True Then
                Me.chkReminder.Enabled = False
            End If
            If controller.IsNewAppointment Then
                newappointment = True
            ElseIf controller.IsNewAppointment = False Then
                newappointment = False
            End If

            If Me.controller.HasReminder = True Then
                Me.chkReminder.Checked = True
            ElseIf Me.controller.HasReminder = False Then
                Me.chkReminder.Checked = False
            End If

            ' The label editor is bound to the scheduler storage so that its items match
            ' Appointments.Labels.
            edLabel.Storage = control.Storage
        Finally
            ResumeUpdate()
        End Try
        ' Runs after ResumeUpdate, because it returns immediately while updates are suspended.
        UpdateIntervalControls()
    End Sub
    ''' <summary>
    ''' Must be paired with ResumeUpdate in a Finally, as every caller here does, or the handlers
    ''' stay muted.
    ''' </summary>
    Protected Sub SuspendUpdate()
        suspendUpdateCount += 1
    End Sub
#End Region
    Private Sub btnReccurrence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReccurrence.Click
        ShowRecurrenceForm()
    End Sub

    ''' <summary>
    ''' The offset combo is only usable while the reminder checkbox is checked.
    ''' </summary>
    Private Sub chkReminder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReminder.CheckedChanged

        If Me.chkReminder.Checked = True Then
            Me.cmbReminder1.Enabled = True
        ElseIf Me.chkReminder.Checked = False Then
            Me.cmbReminder1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Applies DateFormat to display, editing and the edit mask of both date editors, so typed and
    ''' shown dates use one pattern.
    ''' </summary>
    Private Sub FormApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()

        AcceptButton = btnOK
        CancelButton = btnCancel
        dtStart.Properties.DisplayFormat.FormatType = FormatType.DateTime
        dtStart.Properties.DisplayFormat.FormatString = DateFormat
        dtStart.Properties.EditFormat.FormatType = FormatType.DateTime
        dtStart.Properties.EditFormat.FormatString = DateFormat
        dtStart.Properties.EditMask = DateFormat

        dtEnd.Properties.DisplayFormat.FormatType = FormatType.DateTime
        dtEnd.Properties.DisplayFormat.FormatString = DateFormat
        dtEnd.Properties.EditFormat.FormatType = FormatType.DateTime
        dtEnd.Properties.EditFormat.FormatString = DateFormat
        dtEnd.Properties.EditMask = DateFormat
        ' The window title and, when the subject is empty, the subject both take the current label
        ' text.
        Me.Text = CStr(Me.edLabel.Text)

        If Me.txSubject.Text = "" Then
            Me.txSubject.Text = Me.edLabel.Text
        End If

        ' CheckState 0 is Unchecked and 1 is Checked. Indeterminate leaves the combo as the
        ' designer set it.
        If Me.chkReminder.CheckState = 0 Then
            Me.cmbReminder1.Enabled = False
        ElseIf Me.chkReminder.CheckState = 1 Then
            Me.cmbReminder1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The controller is updated only for user edits. UpdateIntervalControls then reloads every
    ''' interval editor, including the end date minimum, from the controller.
    ''' </summary>
    Private Sub dtStart_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStart.EditValueChanged
        If Not IsUpdateSuspended Then
            controller.StartDate = dtStart.DateTime
        End If
        UpdateIntervalControls()
    End Sub

    Private Sub timeStart_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timeStart.EditValueChanged
        If Not IsUpdateSuspended Then
            controller.StartTime = timeStart.Time.TimeOfDay
        End If
        UpdateIntervalControls()
    End Sub

    ''' <summary>
    ''' An end time that would fall before the start is rejected by restoring the editor from the
    ''' controller. The restore happens unsuspended, re-enters this handler and passes validation.
    ''' </summary>
    Private Sub timeEnd_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timeEnd.EditValueChanged
        If IsUpdateSuspended Then
            Return
        End If
        If IsIntervalValid() Then
            controller.EndTime = timeEnd.Time.TimeOfDay
        Else
            Me.timeEnd.Time = DateTime.MinValue.AddTicks(controller.EndTime.Ticks)
        End If
    End Sub

    ''' <summary>
    ''' Same check for the end date. An invalid end date is replaced with the controller's EndDate.
    ''' </summary>
    Private Sub dtEnd_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtEnd.EditValueChanged
        If IsUpdateSuspended Then
            Return
        End If
        If IsIntervalValid() Then
            controller.EndDate = dtEnd.DateTime
        Else
            Me.dtEnd.EditValue = controller.EndDate
        End If

    End Sub
    ''' <summary>
    ''' ToDate holds the start moment and FromDate the end moment, each built as date plus time of
    ''' day. Equal moments are valid. A start at 09:00 and an end at 08:30 on the same day return
    ''' False.
    ''' </summary>
    Public Function IsIntervalValid() As Boolean
        Dim ToDate As DateTime = dtStart.DateTime.AddTicks(timeStart.Time.TimeOfDay.Ticks)
        Dim FromDate As DateTime = dtEnd.DateTime.AddTicks(timeEnd.Time.TimeOfDay.Ticks)
        Return (DateTime.Compare(FromDate, ToDate) >= 0)
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Pre-checks the menu item whose caption matches the current subtype text, or clears all 18
    ''' items when none matches. It then opens the filtered popup at the screen mouse position.
    ''' </summary>
    Private Sub ButtSubtype_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtSubtype.ButtonClick

        If ButtSubtype.Text = "Client Followup" Then
            BarCheckItem2.Checked = True
        ElseIf ButtSubtype.Text = "Candidate Followup" Then
            BarCheckItem1.Checked = True
        ElseIf ButtSubtype.Text = "Jobs Followup" Then
            BarCheckItem3.Checked = True
        ElseIf ButtSubtype.Text = "Interview Followup" Then
            BarCheckItem4.Checked = True
        ElseIf ButtSubtype.Text = "Invoice Followup" Then
            BarCheckItem5.Checked = True
        ElseIf ButtSubtype.Text = "Candidate Meeting" Then
            BarCheckItem6.Checked = True
        ElseIf ButtSubtype.Text = "Client Meeting" Then
            BarCheckItem7.Checked = True
        ElseIf ButtSubtype.Text = "Followup Meeting" Then
            BarCheckItem8.Checked = True
        ElseIf ButtSubtype.Text = "First Interview" Then
            BarCheckItem9.Checked = True
        ElseIf ButtSubtype.Text = "Second Interview" Then
            BarCheckItem10.Checked = True
        ElseIf ButtSubtype.Text = "Third Interview" Then
            BarCheckItem11.Checked = True
        ElseIf ButtSubtype.Text = "Final Interview" Then
            barCheckItem18.Checked = True
        ElseIf ButtSubtype.Text = "Phone Interview" Then
            BarCheckItem12.Checked = True
        ElseIf ButtSubtype.Text = "Candidate Discussion Notes" Then
            BarCheckItem13.Checked = True
        ElseIf ButtSubtype.Text = "Client Discussion Notes" Then
            BarCheckItem14.Checked = True
        ElseIf ButtSubtype.Text = "Requirement Discussion Notes" Then
            BarCheckItem15.Checked = True
        ElseIf ButtSubtype.Text = "Personal Notes" Then
            BarCheckItem16.Checked = True
        ElseIf ButtSubtype.Text = "Contract Followup" Then
            BarCheckItem17.Checked = True
        Else
            BarCheckItem1.Checked = False
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem6.Checked = False
            BarCheckItem7.Checked = False
            BarCheckItem8.Checked = False
            BarCheckItem9.Checked = False
            BarCheckItem10.Checked = False
            BarCheckItem11.Checked = False
            BarCheckItem12.Checked = False
            BarCheckItem13.Checked = False
            BarCheckItem14.Checked = False
            BarCheckItem15.Checked = False
            BarCheckItem16.Checked = False
            BarCheckItem17.Checked = False
            barCheckItem18.Checked = False
        End If
        ShowSubType(MousePosition)
    End Sub
    ''' <summary>
    ''' Checking an item makes its caption the subtype and sets the subject to "label : subtype".
    ''' Unchecking clears the subtype and leaves the subject as the label text. Either way the other
    ''' Phone Call items (1 to 5 and 17) are unchecked, so at most one stays checked.
    ''' </summary>
    Private Sub BarCheckItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem1.ItemClick
        If BarCheckItem1.Checked Then
            ButtSubtype.Text = BarCheckItem1.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        End If
    End Sub
    Private Sub BarCheckItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem2.ItemClick
        If BarCheckItem2.Checked Then
            ButtSubtype.Text = BarCheckItem2.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem1.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem1.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem3.ItemClick
        If BarCheckItem3.Checked Then
            ButtSubtype.Text = BarCheckItem3.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem1.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem1.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem4.ItemClick
        If BarCheckItem4.Checked Then
            ButtSubtype.Text = BarCheckItem4.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem1.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem1.Checked = False
            BarCheckItem5.Checked = False
            BarCheckItem17.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem5.ItemClick
        If BarCheckItem5.Checked Then
            ButtSubtype.Text = BarCheckItem5.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem1.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem17.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem1.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem17.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Meeting group: items 6, 7 and 8 exclude one another, with the same subject rules as the
    ''' Phone Call items.
    ''' </summary>
    Private Sub BarCheckItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem6.ItemClick
        If BarCheckItem6.Checked Then
            ButtSubtype.Text = BarCheckItem6.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem8.Checked = False
            BarCheckItem7.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem8.Checked = False
            BarCheckItem7.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem7.ItemClick
        If BarCheckItem7.Checked Then
            ButtSubtype.Text = BarCheckItem7.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem6.Checked = False
            BarCheckItem8.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem6.Checked = False
            BarCheckItem8.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem8.ItemClick
        If BarCheckItem8.Checked Then
            ButtSubtype.Text = BarCheckItem8.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem6.Checked = False
            BarCheckItem7.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem6.Checked = False
            BarCheckItem7.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Interview group: items 9, 10, 11, 12 and 18 exclude one another.
    ''' </summary>
    Private Sub BarCheckItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem9.ItemClick
        If BarCheckItem9.Checked Then
            ButtSubtype.Text = BarCheckItem9.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem10.Checked = False
            BarCheckItem11.Checked = False
            BarCheckItem12.Checked = False
            barCheckItem18.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem10.Checked = False
            BarCheckItem11.Checked = False
            BarCheckItem12.Checked = False
            barCheckItem18.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem10_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem10.ItemClick
        If BarCheckItem10.Checked Then
            ButtSubtype.Text = BarCheckItem10.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem11.Checked = False
            BarCheckItem12.Checked = False
            barCheckItem18.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem11.Checked = False
            BarCheckItem12.Checked = False
            barCheckItem18.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem11_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem11.ItemClick
        If BarCheckItem11.Checked Then
            ButtSubtype.Text = BarCheckItem11.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem10.Checked = False
            BarCheckItem12.Checked = False
            barCheckItem18.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem10.Checked = False
            BarCheckItem12.Checked = False
            barCheckItem18.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem12.ItemClick
        If BarCheckItem12.Checked Then
            ButtSubtype.Text = BarCheckItem12.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem10.Checked = False
            BarCheckItem11.Checked = False
            barCheckItem18.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem10.Checked = False
            BarCheckItem11.Checked = False
            barCheckItem18.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Notes group: items 13 to 16 exclude one another.
    ''' </summary>
    Private Sub BarCheckItem13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem13.ItemClick
        If BarCheckItem13.Checked Then
            ButtSubtype.Text = BarCheckItem13.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem14.Checked = False
            BarCheckItem15.Checked = False
            BarCheckItem16.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem14.Checked = False
            BarCheckItem15.Checked = False
            BarCheckItem16.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem14.ItemClick
        If BarCheckItem14.Checked Then
            ButtSubtype.Text = BarCheckItem14.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem13.Checked = False
            BarCheckItem15.Checked = False
            BarCheckItem16.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem13.Checked = False
            BarCheckItem15.Checked = False
            BarCheckItem16.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem15.ItemClick
        If BarCheckItem15.Checked Then
            ButtSubtype.Text = BarCheckItem15.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem14.Checked = False
            BarCheckItem13.Checked = False
            BarCheckItem16.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem14.Checked = False
            BarCheckItem13.Checked = False
            BarCheckItem16.Checked = False
        End If
    End Sub

    Private Sub BarCheckItem16_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem16.ItemClick
        If BarCheckItem16.Checked Then
            ButtSubtype.Text = BarCheckItem16.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem14.Checked = False
            BarCheckItem15.Checked = False
            BarCheckItem13.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem14.Checked = False
            BarCheckItem15.Checked = False
            BarCheckItem13.Checked = False
        End If
    End Sub

    Private Sub edLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edLabel.Click
    End Sub

    Private Sub checkAllDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAllDay.Click
    End Sub
    ''' <summary>
    ''' Shows only the items for the current label: Phone Call, Meeting, Interview or Notes. Any
    ''' other label text leaves visibility as previously set, and the popup still opens at point t
    ''' through BarManager1.
    ''' </summary>
    Private Sub ShowSubType(ByVal t As Point)
        Dim a As String = Me.edLabel.Text
        If a = "Phone Call" Then
            BarCheckItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem2.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem3.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem5.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem17.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            BarCheckItem6.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem7.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem8.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem9.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem11.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem12.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem13.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem14.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem15.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem16.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            barCheckItem18.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        ElseIf a = "Meeting" Then
            BarCheckItem6.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem7.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem8.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            BarCheckItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem5.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            BarCheckItem9.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem11.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem12.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem13.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem14.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem15.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem16.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem17.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            barCheckItem18.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        ElseIf a = "Interview" Then
            BarCheckItem9.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem10.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem11.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem12.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            barCheckItem18.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            BarCheckItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem5.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            BarCheckItem6.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem7.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem8.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            BarCheckItem13.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem14.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem15.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem16.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem17.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        ElseIf a = "Notes" Then
            BarCheckItem13.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem14.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem15.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarCheckItem16.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            BarCheckItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem5.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            BarCheckItem6.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem7.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem8.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            BarCheckItem9.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem11.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarCheckItem12.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            barCheckItem18.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            BarCheckItem17.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If
        ' t is expected in screen coordinates, as passed from MousePosition.
        PopupMenu1.ShowPopup(Me.BarManager1, t)
    End Sub

    ''' <summary>
    ''' Changing the label resets the subtype, and the subject and window title become the new label
    ''' text, dropping any earlier subtype suffix.
    ''' </summary>
    Private Sub edLabel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edLabel.SelectedIndexChanged
        txSubject.Text = edLabel.Text
        ButtSubtype.Text = ""
        Me.Text = edLabel.Text

    End Sub

    ''' <summary>
    ''' Checking all-day disables the times and the reminder. Unchecking re-enables the times, and
    ''' re-enables the reminder only when there is no recurrence. In both cases the reminder is
    ''' unchecked, which also disables the offset combo through chkReminder_CheckedChanged.
    ''' </summary>
    Private Sub checkAllDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAllDay.CheckedChanged
        If Me.checkAllDay.CheckState = 1 Then
            Me.timeEnd.Enabled = False
            Me.timeStart.Enabled = False
            Me.chkReminder.Enabled = False
            chkReminder.Checked = False
        Else
            If hasrecurrence = False Then
                Me.chkReminder.Enabled = True
            End If

            chkReminder.Checked = False
            Me.timeStart.Enabled = True
            Me.timeEnd.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Item 17 belongs to the Phone Call group and unchecks items 1 to 5.
    ''' </summary>
    Private Sub BarCheckItem17_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem17.ItemClick
        If BarCheckItem17.Checked Then
            ButtSubtype.Text = BarCheckItem17.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem1.Checked = False
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem1.Checked = False
            BarCheckItem2.Checked = False
            BarCheckItem3.Checked = False
            BarCheckItem4.Checked = False
            BarCheckItem5.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Item 18 belongs to the Interview group and unchecks items 9 to 12.
    ''' </summary>
    Private Sub barCheckItem18_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCheckItem18.ItemClick
        If barCheckItem18.Checked Then
            ButtSubtype.Text = barCheckItem18.Caption
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & " : " & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem10.Checked = False
            BarCheckItem11.Checked = False
            BarCheckItem12.Checked = False
        Else
            ButtSubtype.Text = ""
            txSubject.Text = ""
            txSubject.Text = edLabel.Text & "" & ButtSubtype.Text
            BarCheckItem9.Checked = False
            BarCheckItem10.Checked = False
            BarCheckItem11.Checked = False
            BarCheckItem12.Checked = False
        End If
    End Sub

End Class
