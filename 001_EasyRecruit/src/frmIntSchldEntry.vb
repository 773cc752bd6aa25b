''' <summary>
''' Form that records an interview schedule for one client requirement and a group of shortlisted
''' candidates. The constructor stores the round code, candidate codes and client and requirement
''' codes. Load turns the round code into a stored round number and seeds the date and time editors;
''' for later rounds it starts from the date of the group's latest schedule. Save checks the times
''' and shortlist dates, then writes a master row, one detail row and one SHORTLISTED update per
''' candidate, and a calendar appointment, all inside one transaction that it commits or rolls back.
''' Changing the interview date copies it into the reminder date.
''' </summary>
Public Class frmIntSchldEntry
    Inherits DevExpress.XtraEditors.XtraForm

    Dim Intno As Integer
    Dim cntcode As ArrayList
    Dim rqcode As Double
    Dim clcode As Double
    Dim Insertint As Integer

    Dim mstintno As Integer
    Private ds As New DataSet
    Private ds1 As New DataSet
    Private controller As MyAppointmentFormController
    Dim str As String
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' These fields are set before InitializeComponent runs, so Load can read them. cntcode holds
    ''' candidate codes that are later joined straight into SQL text, and InsertIntno is the round
    ''' code that Load and Save branch on.
    ''' </summary>
    Public Sub New(ByVal InterviewNo As Integer, ByVal arr As ArrayList, ByVal rqpcode As Double, ByVal cl As Double, ByVal InsertIntno As Integer)
        Intno = InterviewNo
        cntcode = arr
        rqcode = rqpcode
        clcode = cl
        Insertint = InsertIntno
        Call IntializeSecurity(Me, False, "")
        InitializeComponent()

    End Sub

    Private Sub frmIntSchldEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Clearform()
        ' Clearform has just set the index to -1, so this line alone decides the status shown.
        Me.cmbStatus.SelectedIndex = Intno
        Dim i As Int16
        Dim choutiming As Int16

        ' Maps the round code to the number saved as CURSTATUS in INTSCHDULEMASTER. For example,
        ' 21 gives 2 and 71 gives 7. SHORTLISTED still receives the raw code (21 or 71) in Save.
        If Insertint = 21 Then
            mstintno = 2
            choutiming = 1
        ElseIf Insertint = 31 Then
            mstintno = 3
            choutiming = 7
        ElseIf Insertint = 71 Then
            mstintno = 7
            choutiming = 2
        ElseIf Insertint = 11 Then
            mstintno = 1
            choutiming = 0
        Else
            ' For an unknown code, mstintno stays 0, so the date lookup below is skipped; the
            ' DialogResult is set while the form is still loading.
            MyCon.InformationMessage("Exact status of the candidate is unknown", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

        Dim Str2 As String = ""
        ' Builds a comma list for an SQL IN clause. For example, codes 5 and 9 give "5,9".
        For i = 0 To cntcode.Count - 1
            If Str2 <> "" Then
                Str2 = Str2 & "," & cntcode(i)
            Else
                Str2 = (cntcode(i))
            End If
        Next
        ' Defaults for a first round: both dates are today, the reminder date cannot be earlier
        ' than the interview date, and the reminder time is five minutes before now.
        Me.dtpIntDate.DateTime = Now.Date
        Me.dtpRemDate.DateTime = Now.Date
        Me.dtpRemDate.Properties.MinValue = Me.dtpIntDate.DateTime
        Me.dtpInterviewTime.Time = Date.Now()
        Me.dtpRemTime.Time = DateAdd(DateInterval.Minute, -5, Date.Now)

        ' Rounds 2, 3 and 7 take the latest SCHID for these candidates and reuse its interview
        ' date as the default and the minimum. Rows(0) needs a master row for that SCHID to exist.
        If mstintno > 1 Then
            Dim sid As Integer = CType(MyCon.ExecuteScalar("select max(schid) from intschduledet where rqpclcode = '" & Me.rqcode & "'and clcode = '" & Me.clcode & "'and cntcode in (" & Str2 & ") "), Integer)
            str = "select intschdulemaster.intdate as Date1 from  intschdulemaster where intschdulemaster.schid = '" + sid.ToString() + "'"

            MyCon.FillDataset(ds, str, "Date")
            Me.dtpIntDate.DateTime = ds.Tables("Date").Rows(0)("Date1")
            Me.dtpRemDate.DateTime = ds.Tables("Date").Rows(0)("Date1")
            Me.dtpIntDate.Properties.MinValue = ds.Tables("Date").Rows(0)("Date1")
            Me.dtpRemDate.Properties.MinValue = Me.dtpIntDate.DateTime
            Me.dtpInterviewTime.Time = Date.Now()
            Me.dtpRemTime.Time = Me.dtpInterviewTime.Time

        End If
        optimizeMemory()
    End Sub
    Private Sub Clearform()
        Me.cmbStatus.SelectedIndex = -1
        Me.memRemark.Text = ""
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim heading As String
        ' Rejects a reminder set later than the interview and puts focus back on the reminder time
        ' editor.
        If Me.dtpInterviewTime.Time < Me.dtpRemTime.Time Then
            MyCon.InformationMessage("Reminder time must be less than or equal to the interview time", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.dtpRemTime.Focus()
            Exit Sub
        End If

        Dim ShortlistedName As String
        Dim companyName As String
        Dim ClientSummary As String
        Dim dsCandidateInfo As New DataSet
        Dim TransactionStarted As Boolean = False
        Try
            'Checks that the interview date is not earlier than the date
            'on which each candidate was shortlisted.
            For i As Int32 = 0 To cntcode.Count - 1
                str = ""
                Dim dtshortlistedDate As Date
                ' The shortlist check runs before any transaction starts, so an early Exit Sub
                ' leaves nothing written.
                dtshortlistedDate = CType(MyCon.ExecuteScalar("select sldate from SHORTLISTED where CLCODE =" & clcode & " AND RQCLCODE =" & rqcode & " AND CNTCODE =" & cntcode(i) & " "), Date)
                If dtshortlistedDate > Me.dtpIntDate.DateTime Then
                    MyCon.InformationMessage("Date must be greater than or equal to date of shortlisted", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If
            Next
            Dim intschduledetno As Integer


            Dim IntSchIDstr As Integer
            ' The returned value becomes the new SCHID. It also ties the detail rows and the
            ' appointment's FKKEY to this master row.
            IntSchIDstr = MyCon.GetMaximumFromDatabase("INTSCHDULEMASTER", "SCHID")
            ' A transaction is opened only if none is already active. TransactionStarted records
            ' that this method owns it, so it commits or rolls back only its own transaction.
            If Not MyCon.blnTran Then
                MyCon.BeginTran()
                TransactionStarted = True
            End If

            str = "INSERT INTO INTSCHDULEMASTER (SCHID,INTDATE,INTTIME,REMDATE,REMTIME,CURSTATUS,REMARK,RQPCLCODE) " & _
                  "VALUES(" & IntSchIDstr & _
                  ",'" & Format(Me.dtpIntDate.DateTime, "yyyy/MM/dd") & "','" & Format(Me.dtpInterviewTime.Time, "yyyy/MM/dd HH:mm:ss") & "','" & Format(Me.dtpRemDate.DateTime, "yyyy/MM/dd") & _
                  "', '" & Format(Me.dtpRemTime.Time, "yyyy/MM/dd HH:mm:ss") & "'," & mstintno & _
                  ",'" & ReplaceStr(Me.memRemark.Text) & "'," & rqcode & " )"
            MyCon.ExecuteNonQuery(str)

            ShortlistedName = ""
            str = "select clname from CLIENT where clcode = " & clcode & ""
            companyName = CType(MyCon.ExecuteScalar(str), String)

            ' For each candidate, the name is added to a ';'-separated list for the appointment
            ' text. A detail row gets its own ID, and the candidate's SHORTLISTED row gets
            ' CURSTATUS set to the round code.
            For i As Int32 = 0 To cntcode.Count - 1
                str = ""
                str = "select FName||' '||lname as name from CANDIDATE where cntcode = " & cntcode(i) & " "

                Dim shortlistedCandidateName As String = CType(MyCon.ExecuteScalar(str), String)

                If ShortlistedName <> "" Then
                    ShortlistedName = ShortlistedName + ";" + shortlistedCandidateName
                Else
                    ShortlistedName = shortlistedCandidateName
                End If
                intschduledetno = MyCon.GetMaximumFromDatabase("INTSCHDULEDET", "ID")
                str = "INSERT INTO INTSCHDULEDET (ID,SCHID,RQPCLCODE,CLCODE,CNTCODE)  VALUES (" & intschduledetno & "," & IntSchIDstr & "," & rqcode & "," & clcode & "," & cntcode(i) & ")"
                MyCon.ExecuteNonQuery(str)

                'added code for updating SHORTLISTED table
                str = "UPDATE SHORTLISTED SET CURSTATUS =" & Insertint & " WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqcode & " AND CNTCODE =" & cntcode(i) & ""
                MyCon.ExecuteNonQuery(str)
            Next

            ClientSummary = ""
            ClientSummary = "Client : " + companyName + vbCrLf + _
                            "Candidates : " + ShortlistedName + vbCrLf + _
                            "Remark : " + Me.memRemark.Text


            ' The appointment subject comes from the round code. Code 71 is the third interview
            ' and 31 is the final one, which matches round numbers 7 and 3 from Load.
            If Insertint = 11 Then
                heading = "Interview : First Interview"
            ElseIf Insertint = 21 Then
                heading = "Interview : Second Interview"
            ElseIf Insertint = 31 Then
                heading = "Interview : Final Interview"
            ElseIf Insertint = 71 Then
                heading = "Interview : Third Interview"
            End If

            Dim Priority As String
            Priority = ""

            Dim strdtps As String
            ' The start is the interview date plus the time-of-day from the time editor, and the
            ' end is 30 minutes later. For example, a 10:45:00 start ends at 11:15:00 on the same
            ' date.
            strdtps = Format(Me.dtpIntDate.DateTime, "yyyy/MM/dd") + " " + Format(Me.dtpInterviewTime.Time, "HH:mm:ss")

            Dim strdte As String
            strdte = Format(Me.dtpIntDate.DateTime, "yyyy/MM/dd") + " " + Format(DateAdd(DateInterval.Minute, 30, Me.dtpInterviewTime.Time), "HH:mm:ss")

            Dim strReminder As String
            ' The reminder is XML text with the alert moment in MM-dd-yyyy HH:mm:ss form and a
            ' fixed 30-minute lead.
            strReminder = "<Reminder AlertTime=" & Chr(34) & Format(Me.dtpRemDate.DateTime, "MM-dd-yyyy ") + " " + Format(Me.dtpRemTime.Time, "HH:mm:ss") & Chr(34) & " TimeBeforeStart=" & Chr(34) & "00:30:00" & Chr(34) & " />"

            Dim AppID As Integer
            AppID = MyCon.GetMaximumFromDatabase("APPOINTMENTS", "ID")
            ' One new ID serves as both the appointment ID and its RESOURCEID. FKKEY stores the
            ' schedule's SCHID.
            str = "Insert into APPOINTMENTS (ID,RESOURCEID,STATUS,SUBJECT,DESCRIPTION,LABEL,STARTTIME,ENDTIME,LOCATION,REMINDERINFO,FLOWSTATUS,FKKEY) " & _
                        " VALUES(" + _
                        AppID.ToString + "," + _
                        AppID.ToString + "," + _
                        "2" + ",'" + _
                        heading + "','" + _
                        ReplaceStr(ClientSummary) + "',2,'" + _
                        strdtps + "','" + _
                        strdte + "','" + _
                        Priority + "','" + _
                        strReminder + "',1," + _
                        IntSchIDstr.ToString + ") "

            MyCon.ExecuteNonQuery(str)

            ' On success, the global ChangeInSchedule flag tells the caller that schedules
            ' changed, and the OK result closes the dialog.
            If TransactionStarted Then
                MyCon.CommitTran()
            End If
            ChangeInSchedule = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' Any failure in the inserts or updates undoes them, but only when this method opened
            ' the transaction. The form stays open showing the error message.
            If TransactionStarted Then
                MyCon.RollbackTran()
            End If
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            optimizeMemory()
        End Try
    End Sub

    ''' <summary>
    ''' Changing the interview date always resets the reminder date to match it and locks that
    ''' editor against edits.
    ''' </summary>
    Private Sub dtpIntDate_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpIntDate.DateTimeChanged
        Me.dtpRemDate.DateTime = Me.dtpIntDate.DateTime
        Me.dtpRemDate.Properties.ReadOnly = True
    End Sub


End Class
