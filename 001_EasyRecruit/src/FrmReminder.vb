' Shows the rows of the Firebird APPOINTMENTS table in a DevExpress scheduler and writes the
' scheduler's edits back to the database. The load routine fills two datasets from the same query.
' dsRem is bound to SchedulerStorage1 as both appointments and resources, and dstem is a snapshot
' whose rows line up by index with dsRem. The storage's changed, inserted and deleted events push
' row states to the database through the adapter or direct SQL, and then rebuild the snapshot. The
' edit form and the "New" toolbar items open FormApp as a dialog. Afterwards they write
' REMINDERINFO from QueryString, QueryString2 and QueryString3, steered by newappointment. The
' view combo, the grouping radio group and the toolbar items all set the scheduler's view or
' grouping.
Imports DevExpress.XtraScheduler
Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.Utils
Public Class FrmReminder
    Inherits DevExpress.XtraEditors.XtraUserControl
#Region " Designer "
    Public controller As MyAppointmentFormController
#End Region
#Region "variables"
    ''' <summary>
    ''' Shared SQL text buffer that the changed and deleted handlers overwrite on each use.
    ''' </summary>
    Dim str1 As String
    Dim TempSolutionFlag As Boolean = False
    ''' <summary>
    ''' Working dataset bound to the storage. The scheduler's edits show up here as DataRow states,
    ''' which the storage event handlers read and then accept.
    ''' </summary>
    Dim dsRem As New DataSet
    ''' <summary>
    ''' Snapshot of APPOINTMENTS whose row i matches row i of dsRem. The delete handler reads a
    ''' deleted row's original RESOURCEID from it, because a Deleted DataRow's current values can't
    ''' be read.
    ''' </summary>
    Dim dstem As New DataSet
    Dim AppointmentDataAdapter As FbDataAdapter
    ''' <summary>
    ''' Builds the adapter's insert, update and delete commands from its SELECT * query, so
    ''' AppointmentDataAdapter.Update can send Added and Deleted rows.
    ''' </summary>
    Dim CmdBuild As FbCommandBuilder
    Dim changeFlag As Boolean
    Dim appid As Integer
    Private reminder As DevExpress.XtraScheduler.ReminderAlertNotification
    Dim app As New Appointment
    Public Shared InitialDate As DateTime
    ''' <summary>
    ''' ID of the appointment opened in the edit form, taken as a string before the dialog so the
    ''' reminder update afterwards can target that row.
    ''' </summary>
    Dim LastUpdatedResourceID As String
    ''' <summary>
    ''' Target ID for the reminder updates in the edit and New handlers. Being a Double, it takes
    ''' the string ID at the edit handler by implicit conversion. The insert handler declares its
    ''' own Integer resid, which hides this field.
    ''' </summary>
    Dim resid As Double
#End Region

    ''' <summary>
    ''' Load seeds these two editors from the scheduler. Their SelectedIndexChanged handlers push
    ''' the choice back as view type and grouping.
    ''' </summary>
    Private WithEvents cbView As New DevExpress.XtraEditors.ImageComboBoxEdit
    Private WithEvents rgrpGrouping As New DevExpress.XtraEditors.RadioGroup

#Region "designer"
    ''' <summary>
    ''' IntializeSecurity runs after InitializeComponent so the controls it receives through Me
    ''' already exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        IntializeSecurity(Me, False, "")

    End Sub
#End Region
    ''' <summary>
    ''' Has no Handles clause and is run by VisibleChanged with Nothing arguments. Each call
    ''' rebuilds the adapter, refills both datasets from the database and remaps the storage, so any
    ''' dataset state not yet accepted is discarded.
    ''' </summary>
    Private Sub FrmReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            changeFlag = False
            AppointmentDataAdapter = New FbDataAdapter("SELECT * FROM APPOINTMENTS", MyCon.mConnection)
            CmdBuild = New FbCommandBuilder(AppointmentDataAdapter)
            ' Both datasets are cleared so that each reload starts from the database rows rather
            ' than adding to rows from an earlier load.
            dsRem.Clear()

            dstem.Clear()
            ' Two separate Fills of the same query give independent tables with the same rows in
            ' the same order, which is the index pairing the delete handler depends on.
            AppointmentDataAdapter.Fill(dsRem, "APPOINTMENTS")
            AppointmentDataAdapter.Fill(dstem, "APPOINTMENTS")
            SchedulerStorage1.Appointments.DataMember = "APPOINTMENTS"
            SchedulerStorage1.Appointments.DataSource = dsRem

            ' The Firebird columns are matched in upper case, so each mapping uses the upper-cased
            ' name, for example "Label".ToUpper gives "LABEL".
            SchedulerStorage1.Appointments.Mappings.AllDay = "ALLDAY"
            SchedulerStorage1.Appointments.Mappings.Description = "DESCRIPTION"
            SchedulerStorage1.Appointments.Mappings.End = "ENDTIME"
            SchedulerStorage1.Appointments.Mappings.Label = "Label".ToUpper
            SchedulerStorage1.Appointments.Mappings.Location = "Location".ToUpper
            SchedulerStorage1.Appointments.Mappings.RecurrenceInfo = "RecurrenceInfo".ToUpper
            SchedulerStorage1.Appointments.Mappings.ReminderInfo = "ReminderInfo".ToUpper
            ' The appointment's resource is mapped to ID. Resources below come from the same
            ' table, also keyed by ID and captioned by SUBJECT, so every appointment row is also
            ' its own resource.
            SchedulerStorage1.Appointments.Mappings.ResourceId = "ID".ToUpper
            SchedulerStorage1.Appointments.Mappings.Start = "StartTime".ToUpper
            SchedulerStorage1.Appointments.Mappings.Status = "Status".ToUpper
            SchedulerStorage1.Appointments.Mappings.Subject = "Subject".ToUpper
            SchedulerStorage1.Appointments.Mappings.Type = "EventType".ToUpper


            SchedulerStorage1.Resources.DataMember = "APPOINTMENTS".ToUpper
            SchedulerStorage1.Resources.DataSource = dsRem
            SchedulerStorage1.Resources.Mappings.Caption = "Subject".ToUpper
            SchedulerStorage1.Resources.Mappings.Id = "ID".ToUpper
            SchedulerControl1.Controls.Add(SchedulerControl1.ResourceNavigator)

            SchedulerControl1.OptionsCustomization.AllowAppointmentMultiSelect = False

            SchedulerControl1.Storage = SchedulerStorage1

            SchedulerControl1.ToolTipController = ToolTipController1
            ' Starting the day view one day back with DayCount 3 shows yesterday, today and
            ' tomorrow.
            SchedulerControl1.Start = DateAdd(DateInterval.Day, -1, Today)
            SchedulerControl1.Views.DayView.DayCount = 3
            cbView.EditValue = SchedulerControl1.ActiveViewType
            rgrpGrouping.EditValue = SchedulerControl1.GroupType

        Catch ex As Exception
            ' Any failure during loading is shown as a message box instead of propagating to the
            ' caller.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Rows in the Modified state are written with an explicit UPDATE keyed on RESOURCEID, and the
    ''' adapter then sends the remaining changes. Only the exact connection-aborted message closes and
    ''' reopens the connection and retries, and it keeps retrying while that message recurs. Any other error
    ''' is shown and leaves the loop.
    ''' </summary>
    Private Sub SchedulerStorage1_AppointmentsChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsChanged
        Try
            While True
                Try
                    Dim row As DataRow
                    Dim i As Integer
                    ' Rows whose RESOURCEID is DBNull get no explicit UPDATE and reach the
                    ' database only through the adapter call below.
                    For i = 0 To dsRem.Tables("APPOINTMENTS").Rows.Count - 1
                        row = dsRem.Tables("APPOINTMENTS").Rows(i)
                        If row.RowState = DataRowState.Modified Then
                            If Not IsDBNull(row.Item("RESOURCEID")) Then
                                ' Placeholders @p0 to @p11 must follow the order of the values
                                ' passed next, because ExecuteParameterized names parameters by
                                ' position.
                                str1 = "update APPOINTMENTS set EVENTTYPE=@p0,ENDTIME=@p1,STARTTIME=@p2,STATUS=@p3,SUBJECT=@p4,REMINDERINFO=@p5,RECURRENCEINFO=@p6,ALLDAY=@p7,DESCRIPTION=@p8,LABEL=@p9,LOCATION=@p10 where RESOURCEID=@p11"
                                ExecuteParameterized(str1, row.Item("EVENTTYPE"), row.Item("ENDTIME"), row.Item("STARTTIME"), row.Item("STATUS"), row.Item("SUBJECT"), row.Item("REMINDERINFO"), row.Item("RECURRENCEINFO"), row("ALLDAY"), row("DESCRIPTION"), row("LABEL"), row("LOCATION"), row.Item("RESOURCEID"))
                            End If
                        End If
                    Next
                    ' The adapter then sends every remaining Added, Modified and Deleted row
                    ' through the commands generated by CmdBuild, including the Modified rows just
                    ' updated above.
                    Me.AppointmentDataAdapter.Update(dsRem, "APPOINTMENTS")
                    ' Accepting the changes resets every row to Unchanged so the next
                    ' AppointmentsChanged event does not send the same rows again.
                    dsRem.AcceptChanges()
                    Exit While

                Catch ex As Exception
                    ' The check compares the full message text exactly. Any other wording goes to
                    ' the message box branch.
                    If ex.Message = "An established connection was aborted by the software in your host machine" Then
                        If MyCon.mConnection.State = ConnectionState.Open Then
                            MyCon.mConnection.Close()
                        End If
                        MyCon.mConnection.Open()
                        ' Jumps to the end of the inner Try, so the While loop runs the whole pass
                        ' again from the first row on the reopened connection.
                        GoTo a
                    Else
                        MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        Exit While
                    End If
a:
                End Try
            End While
        Finally


        End Try
    End Sub

    Private Sub ExecuteParameterized(ByVal sql As String, ByVal ParamArray values() As Object)
        If MyCon.mConnection.State <> ConnectionState.Open Then
            MyCon.mConnection.Open()
        End If
        Using cmd As New FbCommand(sql, MyCon.mConnection)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.Add("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub SchedulerStorage1_AppointmentsDeleted(ByVal sender As System.Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsDeleted
        Try
            ' Deleted rows stay in Rows until AcceptChanges, so the counts match only when no row
            ' was added or removed since the snapshot. Only then does index i refer to the same
            ' appointment in both tables.
            If (dsRem.Tables("APPOINTMENTS").Rows.Count = dstem.Tables("APPOINTMENTS").Rows.Count) Then
                Dim row, rowt As DataRow
                Dim i As Integer
                For i = 0 To dsRem.Tables("APPOINTMENTS").Rows.Count - 1
                    row = dsRem.Tables("APPOINTMENTS").Rows(i)
                    rowt = dstem.Tables("APPOINTMENTS").Rows(i)
                    If row.RowState = DataRowState.Deleted Then
                        ' RESOURCEID comes from the snapshot row rowt, because the Deleted row in
                        ' dsRem cannot be read. The value is joined into the SQL text rather than
                        ' bound as a parameter.
                        str1 = "delete from APPOINTMENTS  where RESOURCEID=" & rowt.Item("RESOURCEID") & ""
                        MyCon.ExecuteNonQuery(str1)
                    End If
                Next

            End If
            ' AcceptChanges drops the Deleted rows from dsRem for good. The snapshot is then
            ' rebuilt by Copy so the indexes line up again for the next delete.
            dsRem.AcceptChanges()
            dstem.Clear()
            dstem = dsRem.Copy
            dstem.AcceptChanges()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first Added row gets a key, because the loop exits after one row. An error is shown.
    ''' </summary>
    Private Sub SchedulerStorage1_AppointmentsInserted(ByVal sender As System.Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsInserted
        Try
            ' This local Integer hides the resid field. Whatever GetMaximumFromDatabase returns
            ' for ID is written as both ID and RESOURCEID of the Added row.
            Dim resid As Integer = MyCon.GetMaximumFromDatabase("APPOINTMENTS", "ID")
            For j As Integer = 0 To dsRem.Tables("APPOINTMENTS").Rows.Count - 1
                If dsRem.Tables("APPOINTMENTS").Rows(j).RowState = DataRowState.Added Then
                    dsRem.Tables("APPOINTMENTS").Rows(j).Item("ID") = resid
                    dsRem.Tables("APPOINTMENTS").Rows(j).Item("RESOURCEID") = resid
                    Exit For
                End If
            Next

            ' The adapter inserts the Added row with the keys just set, and any other pending
            ' changes go with it.
            AppointmentDataAdapter.Update(dsRem, "APPOINTMENTS")
            dsRem.Tables("APPOINTMENTS").AcceptChanges()
            dstem.Clear()
            dstem = dsRem.Copy
            dstem.AcceptChanges()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Sub

    Private Sub SchedulerControl1_GotoDateFormShowing(ByVal sender As System.Object, ByVal e As DevExpress.XtraScheduler.GotoDateFormEventArgs) Handles SchedulerControl1.GotoDateFormShowing
        Try
            ' The Go To Date dialog always opens on today's date, whatever date the scheduler is
            ' showing.
            e.Date = Now.Date
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    Private Sub rgrpGrouping_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgrpGrouping.SelectedIndexChanged
        Try
            ' CType throws if EditValue is not a SchedulerGroupType, and the Catch then shows the
            ' message.
            SchedulerControl1.GroupType = CType(rgrpGrouping.EditValue, SchedulerGroupType)
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    Private Sub cbViews_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbView.SelectedIndexChanged
        Try
            SchedulerControl1.ActiveViewType = CType(cbView.EditValue, SchedulerViewType)
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    Private Sub SchedulerControl1_ActiveViewChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchedulerControl1.ActiveViewChanged
        Try
            ' Keeps the combo showing the current view when the view is changed elsewhere, such as
            ' by the toolbar items.
            cbView.EditValue = SchedulerControl1.ActiveViewType
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the built-in edit form with FormApp. Setting e.Handled stops the scheduler from
    ''' opening its own form.
    ''' </summary>
    Private Sub SchedulerControl1_EditAppointmentFormShowing(ByVal sender As System.Object, ByVal e As DevExpress.XtraScheduler.AppointmentFormEventArgs) Handles SchedulerControl1.EditAppointmentFormShowing
        Try
            Dim apt As Appointment = e.Appointment

            ' And evaluates both sides, and the result is True only for a recurring appointment
            ' that the storage still counts as new. It is passed to FormApp as an Object.
            Dim isNewAppointment As Object = apt.IsRecurring And SchedulerStorage1.Appointments.IsNewAppointment(apt)
            ' Appending "" turns a missing ID value into an empty string instead of Nothing.
            LastUpdatedResourceID = e.Appointment.GetValue(SchedulerStorage1, "ID") & ""
            changeFlag = True
            Dim form As New FormApp(SchedulerControl1, apt, isNewAppointment)

            form.LookAndFeel.ParentLookAndFeel = DefaultLookAndFeel1.LookAndFeel.ParentLookAndFeel
            form.ShowInTaskbar = False
            e.DialogResult = form.ShowDialog

            e.Handled = True

            ' A cancelled dialog returns before any selection change or reminder write.
            If e.DialogResult = DialogResult.Cancel Then Return

            If (apt.Type = AppointmentType.Pattern) And (SchedulerControl1.SelectedAppointments.Contains(apt)) Then
                SchedulerControl1.SelectedAppointments.Remove(apt)
            End If

            ' AlertTime1 is QueryString2 formatted as MM/dd/yyyy, and AlertTime2 is QueryString
            ' formatted as HH:mm:ss. Val reads only the leading digits, so a time of 00:45:00
            ' gives 0 and no reminder text is built, while 14:30:00 gives 14.
            Dim AlertTime1 = Format(CType(QueryString2, DateTime), "MM/dd/yyyy")
            Dim AlertTime2 = Format(CType(QueryString, DateTime), "HH:mm:ss")
            Dim hours = QueryString3
            Dim sstr As String
            If newappointment Then

                If Val(AlertTime1) > 0 And Val(AlertTime2) > 0 Then
                    ' Builds a Reminder element with quoted attributes: AlertTime holds the date
                    ' and time joined by a space, and TimeBeforeStart holds QueryString3.
                    sstr = " <Reminder" & " AlertTime=" & """" & AlertTime1 & " " & AlertTime2 & """" & " TimeBeforeStart=" & """" & hours & """" & " />"

                Else
                    sstr = ""
                End If

                ' The row with the highest ID is taken as the appointment just saved. It gets the
                ' update only when that maximum is greater than 1, and its RESOURCEID is then set
                ' equal to its ID.
                resid = MyCon.GetMaximumFromDatabase("APPOINTMENTS", "ID")

                If resid > 1 Then

                    ExecuteParameterized("Update APPOINTMENTS set RESOURCEID = @p0 ,  REMINDERINFO = @p1  where ID = @p2", resid, sstr, resid)
                End If
            ElseIf newappointment = False Then

                If Val(AlertTime1) > 0 And Val(AlertTime2) > 0 Then

                    ' Same quoted Reminder form as for a new appointment, but only REMINDERINFO is
                    ' changed. An empty LastUpdatedResourceID cannot convert to Double, and the
                    ' Catch then shows the error.
                    Dim iresever As String = " <Reminder" & " AlertTime=" & """" & AlertTime1 & " " & AlertTime2 & """" & " TimeBeforeStart=" & """" & hours & """" & " />"
                    ' The row updated is the edited appointment's.
                    resid = LastUpdatedResourceID
                    ExecuteParameterized("Update APPOINTMENTS set REMINDERINFO = @p0  where ID = @p1", iresever, resid)

                End If
            End If


            SchedulerControl1.Refresh()
            ' RefreshData re-reads dsRem, so REMINDERINFO written directly by the SQL above
            ' reaches the scheduler only after the next load refills the datasets.
            SchedulerStorage1.RefreshData()

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    Private Sub ToolTipController1_BeforeShow(ByVal sender As Object, ByVal e As DevExpress.Utils.ToolTipControllerShowEventArgs) Handles ToolTipController1.BeforeShow
        Try

            Dim tip As ToolTipController = CType(sender, ToolTipController)

            Dim obj As Object = tip.ActiveObject
            If Not (TypeOf obj Is Appointment) Then
                Return
            End If
            e.IconType = ToolTipIconType.Information
            ' The scheduler's original tooltip text becomes the title, and the body is replaced by
            ' the appointment's description.
            e.Title = e.ToolTip
            e.ToolTip = GetCustomDescription(CType(obj, Appointment))
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Sub
    ''' <summary>
    ''' A non-recurring appointment gives its Description unchanged. A recurring one also gets a new
    ''' line with "Occurs on" and the recurrence text, which depends on the scheduler's first day of
    ''' week. After a caught error the function returns Nothing.
    ''' </summary>
    Private Function GetCustomDescription(ByVal apt As Appointment) As String
        Try
            Dim result As String = apt.Description
            If apt.IsRecurring Then
                Return String.Format("{0}{1}Occurs on {2}", result, Environment.NewLine, RecurrenceInfo.GetDescription(apt, SchedulerControl1.FirstDayOfWeek))
            Else
                Return result
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Function

    Private Sub ChktaskList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Control.MousePosition is in screen coordinates, so the popup opens at the cursor.
            PopupMenu1.ShowPopup(Control.MousePosition)
        End If

    End Sub
    ''' <summary>
    ''' One handler serves all four "New" buttons. Each one opens FormApp on a new appointment
    ''' starting now.
    ''' </summary>
    Private Sub bar_Newapp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bar_NewReEvent.ItemClick, bar_Newapp.ItemClick, bar_NewRecuApp.ItemClick, bar_NewAllday.ItemClick
        ' The appointment starts at the current time, and True tells FormApp to treat it as new.
        Dim apt As New Appointment
        Try
            apt.Start = Now
            Dim form As New FormApp(SchedulerControl1, apt, True)
            form.ShowDialog()
            If (apt.Type = AppointmentType.Pattern) And (SchedulerControl1.SelectedAppointments.Contains(apt)) Then
                SchedulerControl1.SelectedAppointments.Remove(apt)
            End If
            ' Unlike the edit handler, the raw QueryString2 and QueryString values go into the
            ' text without formatting or quotes, and QueryString fills TimeBeforeStart.
            Dim AlertTime1 = QueryString2
            Dim AlertTime2 = QueryString
            Dim sstr As String
            If newappointment Then

                If Val(AlertTime1) > 0 And Val(AlertTime2) > 0 Then
                    sstr = " <Reminder" & " AlertTime=" & AlertTime1 & " TimeBeforeStart=" & AlertTime2 & " />"
                Else
                    sstr = ""
                End If


                resid = MyCon.GetMaximumFromDatabase("APPOINTMENTS", "ID")

                If resid > 1 Then

                    ExecuteParameterized("Update APPOINTMENTS set RESOURCEID = @p0 ,  REMINDERINFO = @p1  where ID = @p2", resid, sstr, resid)
                End If
            ElseIf newappointment = False Then

                If Val(AlertTime1) > 0 And Val(AlertTime2) > 0 Then

                    Dim iresever As String = " <Reminder" & " AlertTime=" & AlertTime1 & " TimeBeforeStart=" & AlertTime2 & " />"
                    ' The highest ID in the table is taken as the row to update.
                    resid = MyCon.ExecuteScalar("Select Max(ID) from APPOINTMENTS")
                    ExecuteParameterized("Update APPOINTMENTS set REMINDERINFO = @p0  where ID = @p1", iresever, resid)

                End If
            End If

        Catch ex As Exception

            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    ''' <summary>
    ''' Day view is switched on CheckedChanged, while the other view items switch on ItemClick.
    ''' </summary>
    Private Sub bar_DayView_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bar_DayView.CheckedChanged
        SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Day
    End Sub
    Private Sub bar_MonthView_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bar_MonthView.ItemClick
        SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month
    End Sub
    Private Sub bar_WeekView_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bar_WeekView.ItemClick
        SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Week
    End Sub
    Private Sub bar_Workweek_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bar_Workweek.ItemClick
        SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
    End Sub

    Private Sub SchedulerControl1_PrepareContextMenu(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PrepareContextMenuEventArgs) Handles SchedulerControl1.PrepareContextMenu

        ' Items are hidden by position, and only when the caption at that index matches exactly,
        ' including the & accelerator marker. Index 3 is checked against two different captions.
        If e.Menu.Items(2).Caption = "New Recurring &Appointment" Then
            e.Menu.Items(2).Visible = False
        End If
        If e.Menu.Items(3).Caption = "New Recurring E&vent" Then
            e.Menu.Items(3).Visible = False
        End If
        If e.Menu.Items(3).Caption = "&Show Time As" Then
            e.Menu.Items(3).Visible = False
        End If
        If e.Menu.Items(4).Caption = "&Label As" Then
            e.Menu.Items(4).Visible = False
        End If


    End Sub

    Private Sub FrmReminder_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Runs on every visibility change, both show and hide, so each change reloads both
        ' datasets from the database.
        FrmReminder_Load(Nothing, Nothing)

    End Sub

    Private Sub cmdDeleteReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub



    Private Sub ResourcesCheckedListBoxControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ResourcesCheckedListBoxControl1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click on the resource list opens the same popup menu at the cursor.
            PopupMenu1.ShowPopup(Control.MousePosition)
        End If
    End Sub

    Private Sub SchedulerStorage1_ReminderAlert(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.ReminderEventArgs) Handles SchedulerStorage1.ReminderAlert

    End Sub
End Class
