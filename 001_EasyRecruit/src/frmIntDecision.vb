Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.XtraEditors

''' <summary>
''' Dialog that records one interview or placement decision for a list of shortlisted candidates on
''' one vacancy. The caller passes the current stage code and the rejected flag. Load builds the
''' radio options from these, the status handler picks the code to store, and cmdSave writes it to
''' the database.
''' </summary>
Public Class frmIntDecision
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Candidate codes (cntcode values) that the decision applies to; cmdSave loops over every
    ''' entry, and the placement pre-fill in Radiobuttinsetting only runs when it holds exactly one.
    ''' </summary>
    Dim arrCandList As ArrayList
    ''' <summary>
    ''' IntNo is the stage code supplied by the caller and picks the dialog layout; setintno is the
    ''' code written to SHORTLISTED.CURSTATUS and SHORTLISTED_DETAILS.DECISION, and only
    ''' rgStatus_SelectedIndexChanged assigns it, apart from one line in Radiobuttinsetting.
    ''' </summary>
    Dim IntNo, setintno As Integer
    ''' <summary>
    ''' trnno is overwritten per candidate with the SHORTLISTED key that links its detail rows;
    ''' clcode and rqpcode identify the vacancy in every query.
    ''' </summary>
    Dim trnno As Integer, clcode As Integer, rqpcode As Integer
    ''' <summary>
    ''' rej switches the dialog to the layout without the extra fourth radio item;
    ''' rgStatus_SelectedIndexChanged and cmdSave both branch on it.
    ''' </summary>
    Dim rej, rej31 As Boolean


    ''' <summary>
    ''' Leaves IntNo at 0, so Radiobuttinsetting reaches its final Else on Load, shows the
    ''' unknown-status message and sets DialogResult to Cancel.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        IntializeSecurity(Me, False, "")
    End Sub
    ''' <summary>
    ''' Fields must be assigned before InitializeComponent and before Load runs, because Load and
    ''' Radiobuttinsetting read IntNo, rej and arrCandList straight away.
    ''' </summary>
    Public Sub New(ByVal InterviewNo As Integer, ByVal clcode1 As Integer, ByVal rqpcode1 As Integer, ByVal ar As ArrayList, ByVal rejected As Boolean)
        MyBase.New()
        IntNo = InterviewNo
        arrCandList = ar
        clcode = clcode1
        rqpcode = rqpcode1
        rej = rejected
        InitializeComponent()
        IntializeSecurity(Me, False, "")
    End Sub

    ''' <summary>
    ''' Maps the chosen radio index plus IntNo to setintno and shows the matching panel; the same
    ''' index means different things in the two layouts because the non-rej layout has a fourth item
    ''' inserted at index 3.
    ''' </summary>
    Private Sub rgStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgStatus.SelectedIndexChanged
        ' Rejected layout: index 0 is Selected, index 1 is Not Appeared, index 2 is the
        ' next-interview remark.
        If rej Then
            If rgStatus.SelectedIndex = 0 Then ' Selected
                pnlSeleted.BringToFront()
                setintno = 4
                Dim perflag As String
                ' The vacancy's pay period is read from an invoice row with perflag=0; when one
                ' exists the combo is locked to that value, otherwise the user may choose.
                perflag = MyCon.ExecuteScalar("select VACANCY_INVOICE.pertype from VACANCY_INVOICE where VACANCY_INVOICE.rqpcode = " & rqpcode & "  and VACANCY_INVOICE.perflag=0  ")
                If perflag = "" Or perflag = Nothing Then
                    cmbPerAnnum.Enabled = True
                Else
                    cmbPerAnnum.Enabled = False
                    ' The returned text is converted to an index, so the stored pertype must be a
                    ' valid combo position.
                    cmbPerAnnum.SelectedIndex = perflag
                End If

                dtpJoindate.Focus()
            ElseIf rgStatus.SelectedIndex = 1 Then
                ' Not Appeared maps stage to code: 11 to 61, 21 to 62, 31 to 63, 71 to 64; any
                ' other IntNo leaves setintno unchanged.
                pnlRej.BringToFront()
                lblCaption.Text = "Reason for Not Appear"
                If IntNo = 11 Then
                    setintno = 61
                ElseIf IntNo = 21 Then
                    setintno = 62
                ElseIf IntNo = 31 Then
                    setintno = 63
                ElseIf IntNo = 71 Then
                    setintno = 64
                End If
                memRejRemark.Focus()

            ElseIf rgStatus.SelectedIndex = 2 Then
                pnlRej.BringToFront()
                ' Next-interview codes: stage 11 stores 2, 21 stores 7, 71 stores 3; stage 31 has
                ' no case here, and Radiobuttinsetting removes this item for 31 anyway.
                If IntNo = 11 Then

                    lblCaption.Text = "Remark for First Interview"
                    memRejRemark.Focus()
                    setintno = 2
                ElseIf IntNo = 21 Then
                    lblCaption.Text = "Remark for Second Interview"
                    setintno = 7
                    memRejRemark.Focus()
                ElseIf IntNo = 71 Then
                    lblCaption.Text = "Remark for Third Interview"
                    setintno = 3
                    memRejRemark.Focus()
                End If
            End If


        Else ' for interview schedule

            ' Non-rejected layout: index 0 Selected, 1 Rejected (code 5), 2 Not Appeared, 3 next
            ' interview.
            If rgStatus.SelectedIndex = 0 Then ' Selected
                pnlSeleted.BringToFront()
                setintno = 4
                Dim perflag As String
                perflag = MyCon.ExecuteScalar("select VACANCY_INVOICE.pertype from VACANCY_INVOICE where VACANCY_INVOICE.rqpcode = " & rqpcode & "  and VACANCY_INVOICE.perflag=0  ")
                If perflag = "" Or perflag = Nothing Then
                    cmbPerAnnum.Enabled = True
                Else
                    cmbPerAnnum.Enabled = False
                    cmbPerAnnum.SelectedIndex = perflag
                End If
                dtpJoindate.Focus()

            ElseIf rgStatus.SelectedIndex = 1 Then ''rejected

                ' pnlRej is re-enabled because the placed layout (IntNo 4) disables it.
                pnlRej.BringToFront()
                setintno = 5
                lblCaption.Text = "Reason for Rejection"
                pnlRej.Enabled = True
                memRejRemark.Focus()

            ElseIf rgStatus.SelectedIndex = 2 Then 'Not Appeared
                ' Same stage-to-code table as the rejected layout's Not Appeared option.
                pnlRej.BringToFront()
                lblCaption.Text = "Reason for Not Appear"
                If IntNo = 11 Then
                    setintno = 61
                ElseIf IntNo = 21 Then
                    setintno = 62
                ElseIf IntNo = 31 Then
                    setintno = 63
                ElseIf IntNo = 71 Then
                    setintno = 64
                End If
                memRejRemark.Focus()
            ElseIf rgStatus.SelectedIndex = 3 Then '3rd option
                pnlRej.BringToFront()
                If IntNo = 11 Then
                    lblCaption.Text = "Remark for First Interview"
                    memRejRemark.Focus()
                    setintno = 2
                ElseIf IntNo = 21 Then
                    lblCaption.Text = "Remark for Second Interview"
                    setintno = 7
                    memRejRemark.Focus()
                ElseIf IntNo = 71 Then
                    lblCaption.Text = "Remark for Third Interview"
                    setintno = 3
                    memRejRemark.Focus()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Called once from Load. It adjusts the radio items to the stage in IntNo, picks the default
    ''' option and, for an already placed single candidate, fills the selection panel from the
    ''' stored detail row.
    ''' </summary>
    Private Sub Radiobuttinsetting()

        Dim objRadioGroupitem As DevExpress.XtraEditors.Controls.RadioGroupItem
        If rej Then

        Else
            ' The inserted item's placeholder description is replaced below for stages 11, 21 and
            ' 71, and removed again for 31 and 4.
            objRadioGroupitem = New DevExpress.XtraEditors.Controls.RadioGroupItem
            objRadioGroupitem.Description = "s"
            rgStatus.Properties.Items.Insert(3, objRadioGroupitem)

        End If

        ' Joining dates before today are blocked unless the placement pre-fill below moves the
        ' minimum.
        dtpJoindate.Properties.MinValue = Now.Date
        chkJoined.Visible = False
        If rej Then
            If IntNo = 11 Then ' First Interview Schedule
                ' Setting SelectedIndex raises SelectedIndexChanged, which assigns setintno and
                ' shows the remark panel; the description is relabelled afterwards so the option
                ' reads as the next interview stage.
                rgStatus.SelectedIndex = 2


                rgStatus.Properties.Items(2).Description = "Second Interview"
                memRejRemark.Focus()
            ElseIf IntNo = 21 Then ' Second Interview Schedule
                rgStatus.SelectedIndex = 2

                rgStatus.Properties.Items(2).Description = "Third Interview"
                memRejRemark.Focus()
            ElseIf IntNo = 71 Then ' Third Interview Schedule
                rgStatus.SelectedIndex = 2

                rgStatus.Properties.Items(2).Description = "Final Interview"
                memRejRemark.Focus()
            ElseIf IntNo = 31 Then  '' Not Appeared
                ' The handler is also called directly so setintno and the panel are set even when
                ' index 0 was already selected and no change event fires.
                rgStatus.SelectedIndex = 0
                rgStatus_SelectedIndexChanged(Nothing, Nothing)

                ' Removal happens after selection, so index 0 stays valid while items are dropped.
                rgStatus.Properties.Items.RemoveAt(2)
            ElseIf IntNo = 4 Then ''''already placed
                rgStatus.SelectedIndex = 0
                rgStatus_SelectedIndexChanged(Nothing, Nothing)
                rgStatus.Properties.Items.RemoveAt(2)
                rgStatus.Properties.Items.RemoveAt(1)
            Else
                MyCon.InformationMessage("Exact status of the candidate is unknown", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            ' Stages 11, 21 and 71 default to the inserted fourth item, relabelled with the next
            ' interview's name.
            If IntNo = 11 Then ' First Interview Schedule
                rgStatus.SelectedIndex = 3
                rgStatus.Properties.Items(3).Description = "Second Interview"
                memRejRemark.Focus()
            ElseIf IntNo = 21 Then ' Second Interview Schedule
                rgStatus.SelectedIndex = 3

                rgStatus.Properties.Items(3).Description = "Third Interview"
                memRejRemark.Focus()
            ElseIf IntNo = 71 Then ' Third Interview Schedule
                rgStatus.SelectedIndex = 3

                rgStatus.Properties.Items(3).Description = "Final Interview"
                memRejRemark.Focus()
            ElseIf IntNo = 31 Then  '' Not Appeared
                rgStatus.SelectedIndex = 0
                rgStatus_SelectedIndexChanged(Nothing, Nothing)

                ' Drops the inserted item so stage 31 offers Selected, Rejected and Not Appeared.
                rgStatus.Properties.Items.RemoveAt(3)
            ElseIf IntNo = 4 Then ''''already placed
                ' The handler called two lines later takes the Selected branch and assigns 4, so
                ' setintno leaves this block as 4; cmdSave's placed path writes 41 as a literal.
                setintno = 41
                rgStatus.SelectedIndex = 0
                rgStatus_SelectedIndexChanged(Nothing, Nothing)
                rgStatus.Properties.Items.RemoveAt(3)
                rgStatus.Properties.Items.RemoveAt(2)
                ' Removing 3 then 2 leaves Selected and Rejected; the selection fields are then
                ' locked so only the join date and the joined checkbox remain editable.
                pnlRej.Enabled = False
                pnlSeleted.Enabled = True
                txtSalary.Enabled = False
                memSelRemark.Enabled = False
                cmbPerAnnum.Enabled = False
                chkJoined.Visible = True
                ' Pre-fill runs only for a single candidate, since with several there is no one
                ' stored salary or date to show.
                If arrCandList.Count = 1 Then
                    Dim Str As String = ""
                    ' trnno is the SHORTLISTED key for this candidate on this vacancy and links to
                    ' its SHORTLISTED_DETAILS rows.
                    Str = "select SHORTLISTED.trnno from SHORTLISTED WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(0) & ""
                    trnno = MyCon.ExecuteScalar(Str)
                    ' Reads the active decision-4 detail row written when the candidate was
                    ' selected.
                    Dim Str1 As String = "Select JOININGDATE,salary,salaryunit,remark from SHORTLISTED_DETAILS where trnno= " & trnno & " and decision = 4 and activeflag=1"

                    Dim RS As FbDataReader
                    Try

                        RS = MyCon.ExecuteReader(Str1)
                        ' If several rows match, each one overwrites the controls, so the last row
                        ' read wins.
                        Do While RS.Read
                            txtSalary.Text = RS.Item("salary")
                            cmbPerAnnum.SelectedIndex = RS.Item("salaryunit")
                            memSelRemark.Text = RS.Item("remark")
                            dtpJoindate.DateTime = RS.Item("JOININGDATE")
                            dtpJoindate.Properties.MinValue = RS.Item("JOININGDATE")
                            ' The join date may only move forward, up to three months after the
                            ' stored joining date.
                            dtpJoindate.Properties.MaxValue = DateAdd(DateInterval.Month, 3, RS.Item("JOININGDATE"))
                        Loop

                    Catch ex As System.Exception
                        ' On failure the message is shown and the method returns, leaving the
                        ' controls partly filled; Finally still closes the reader.
                        MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Return
                    Finally
                        If RS IsNot Nothing Then RS.Close()
                    End Try

                End If

            Else
                MyCon.InformationMessage("Exact status of the candidate is unknown", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If


    End Sub
    ''' <summary>
    ''' Cancel closes the dialog without writing anything.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Date formats are applied first, then the rejected relabel, then Radiobuttinsetting, because
    ''' Radiobuttinsetting selects items by index and may remove them.
    ''' </summary>
    Private Sub frmIntDecision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpJoindate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        dtpJoindate.Properties.EditFormat.FormatString = DateFormat
        dtpJoindate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        dtpJoindate.Properties.DisplayFormat.FormatString = DateFormat
        dtpJoindate.Properties.EditMask = DateFormat

        ' In the rejected layout, item 1 is relabelled Not Appeared to match the handler's index-1
        ' branch.
        If rej Then
            rgStatus.Properties.Items(1).Description = "Not Appeared"
        End If


        ' Default join date is today; the placement pre-fill may replace it.
        dtpJoindate.DateTime = Date.Now.Date
        Radiobuttinsetting()
        dtpJoindate.Visible = True
        optimizeMemory()
    End Sub

    ''' <summary>
    ''' Writes the chosen decision for every candidate in arrCandList. It opens a transaction only
    ''' if MyCon has none open, commits it on success, and rolls back on any exception.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Records whether this method began the transaction, so it never commits or rolls back one
        ' opened by a caller.
        Dim IsTransactionPending As Boolean = False
        Try
            Dim str As String
            Dim cnt, cntcode, count, total, countselected, j As Integer
            Dim TotalJoinNSelectd As Integer


            '''''''''''''''''''''''''''''''Placed'''''''''''''''''''''''''''''
            If IntNo = 4 Then  'Placed
                ' Placed stage, Selected option: the user must tick the joined checkbox before
                ' anything is written.
                If rgStatus.SelectedIndex = 0 Then 'selected
                    If chkJoined.CheckState = CheckState.Unchecked Then
                        MyCon.InformationMessage(Message("A150"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        chkJoined.Focus()
                        Return
                    End If


                    ' cnt is the vacancy's number of positions; countselected counts candidates
                    ' already at status 41 on this vacancy.
                    cnt = MyCon.ExecuteScalar(" Select VACANCY.noofpos from VACANCY where VACANCY.rqpcode=" & rqpcode & " and  CLCODE =" & clcode & "")
                    '' chk sum of joined and selected is not more than total
                    countselected = MyCon.ExecuteScalar("Select count(SHORTLISTED.cntcode) from SHORTLISTED where SHORTLISTED.curstatus ='41'and  CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " ")
                    ' Capacity check, for example 3 positions with 2 already at 41 and 2
                    ' candidates in the list gives 2+2 > 3, so nothing is saved.
                    cntcode = arrCandList.Count
                    '  cnt = no Of postion of the vacancy
                    If countselected + cntcode > cnt Then   '' Selection Canceled as the requried quanity of the staff has been placed.
                        MyCon.InformationMessage(Message("A147"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Return
                    End If

                    ' All later writes for the placed path run inside the same transaction.
                    If MyCon.blnTran = False Then
                        MyCon.BeginTran()
                        IsTransactionPending = True
                    End If

                    For j = 0 To arrCandList.Count - 1 'Mark the candidate as joined

                        ' Each candidate gets status 41 and JOINFLAG 1 on this vacancy, a detail
                        ' row with STATUS 4 and DECISION 41, and CANDIDATE.STATUS 'Placed'.
                        str = "UPDATE SHORTLISTED SET CURSTATUS =41,JOINFLAG =1 WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        MyCon.ExecuteNonQuery(str)

                        str = ""
                        str = "select SHORTLISTED.trnno from SHORTLISTED WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        ' trnno is fetched after the update and relies on one SHORTLISTED row per
                        ' candidate per vacancy.
                        trnno = MyCon.ExecuteScalar(str)

                        str = ""
                        ' Dates are written as yyyy/MM/dd text: today as TRNDATE and the chosen
                        ' join date as JOININGDATE.
                        str = "insert into SHORTLISTED_DETAILS (TRNNO,TRNDATE,JOININGDATE,STATUS,DECISION) values(" & trnno & ",'" & Format(Now.Date, "yyyy/MM/dd") & "','" & Format(dtpJoindate.DateTime, "yyyy/MM/dd") & "',4,41)"
                        MyCon.ExecuteNonQuery(str)

                        str = ""
                        str = "UPDATE CANDIDATE SET CANDIDATE.STATUS = 'Placed' WHERE CANDIDATE.cntcode =" & arrCandList.Item(j) & ""
                        MyCon.ExecuteNonQuery(str)
                    Next

                    ' When the placements exactly fill the positions, for example 1 already at 41
                    ' plus 2 now with 3 positions, the vacancy is marked Closed.
                    If cnt = countselected + cntcode Then  '' if after placemnet no more pos available 
                        str = ""

                        str = "update  VACANCY set  VACANCY.posstatus = 'Closed' where VACANCY.clcode = " & clcode & " and VACANCY.rqpcode=" & rqpcode & ""
                        MyCon.ExecuteNonQuery(str)
                    End If
                Else ''''reject   /not Appreared
                    ' Placed stage, not Selected: each candidate receives setintno from the
                    ' handler.
                    If MyCon.blnTran = False Then
                        MyCon.BeginTran()
                        IsTransactionPending = True
                    End If
                    For j = 0 To arrCandList.Count - 1

                        str = "UPDATE SHORTLISTED SET CURSTATUS =" & setintno & " WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        MyCon.ExecuteNonQuery(str)

                        str = ""
                        str = "select SHORTLISTED.trnno from SHORTLISTED WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        trnno = MyCon.ExecuteScalar(str)
                        str = ""
                        ' Decision-5 detail rows are deactivated, then the decision-4 row is
                        ' turned into the new decision with today's date and the remark, and
                        ' marked active.
                        str = "update SHORTLISTED_DETAILS set activeflag=0 WHERE SHORTLISTED_DETAILS.trnno =" & trnno & " AND SHORTLISTED_DETAILS.decision= 5 "
                        MyCon.ExecuteNonQuery(str)
                        str = "update SHORTLISTED_DETAILS set TRNDATE='" & Format(Now.Date, "yyyy/MM/dd") & "', REMARK='" & ReplaceStr(memRejRemark.Text) & "',DECISION=" & setintno & ", activeflag=1 WHERE SHORTLISTED_DETAILS.trnno =" & trnno & " AND SHORTLISTED_DETAILS.decision= 4 "
                        MyCon.ExecuteNonQuery(str)
                        ' The candidate goes back to status 'Available'.
                        str = "UPDATE CANDIDATE SET CANDIDATE.STATUS = 'Available' WHERE CANDIDATE.cntcode =" & arrCandList.Item(j) & ""
                        MyCon.ExecuteNonQuery(str)
                    Next
                End If

            Else ''''''''FIRST TO THIRD Interview 

                ' Any stage other than 4; the branch is chosen by the option's description text,
                ' so relabelling the Selected item would send it down the not-selected path.
                Dim RdDecision As String
                RdDecision = rgStatus.Properties.Items(rgStatus.SelectedIndex).Description
                If RdDecision = "Selected" Then
                    ' A blank salary stops the save before any query runs.
                    If txtSalary.Text = "" Then
                        MyCon.InformationMessage(Message("A134"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtSalary.Focus()
                        Return
                    End If

                    ' cnt is positions, countselected counts those at 41 (placed), and count
                    ' counts those at 4 (selected) on this vacancy.
                    cnt = MyCon.ExecuteScalar(" Select VACANCY.noofpos from VACANCY where VACANCY.rqpcode=" & rqpcode & " and  CLCODE =" & clcode & "")
                    'Total Selected
                    countselected = MyCon.ExecuteScalar("Select count(SHORTLISTED.cntcode) from SHORTLISTED where SHORTLISTED.curstatus ='41'and  CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " ")
                    count = MyCon.ExecuteScalar("Select count(SHORTLISTED.cntcode) from SHORTLISTED where SHORTLISTED.curstatus ='4'and  CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " ")
                    ' count = Total total of no of SElected and added now
                    '  cnt = no Of postion of the vacancy
                    TotalJoinNSelectd = cnt - (countselected + count)

                    ' count2 counts candidates selected on this vacancy who are at 41 on another
                    ' vacancy; the check subtracts them from the total.
                    Dim count2 As Integer
                    str = ""
                    str = "select count(cntcode) from SHORTLISTED where cntcode in (Select SHORTLISTED.cntcode from SHORTLISTED where SHORTLISTED.curstatus ='4'and  CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & ") and curstatus = 41 and rqclcode <>" & rqpcode & " "
                    count2 = MyCon.ExecuteScalar(str)

                    cntcode = arrCandList.Count
                    ' For example 5 positions, 1 placed, 2 selected, 3 new and count2 of 1 gives
                    ' 2+1+3-1 = 5, which is not above 5, so the save goes ahead.
                    If count + countselected + cntcode - count2 > cnt Then   '' Selection Canceled as the requried quanity of the staff has been placed.
                        ' TotalJoinNSelectd is positions minus placed and selected; with 5, 1 and
                        ' 2 the message allows 2 more, and at zero or below the A201 message is
                        ' shown instead.
                        If TotalJoinNSelectd > 0 Then
                            MyCon.InformationMessage("You can select only  " & TotalJoinNSelectd & "  candidate(s) ", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Else
                            MyCon.InformationMessage(Message("A201"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        End If
                        Return
                    End If

                    ' The transaction covers the status updates and detail inserts for all
                    ' candidates.
                    If MyCon.blnTran = False Then
                        MyCon.BeginTran()
                        IsTransactionPending = True
                    End If
                    Dim salaryandjoinchngflag As Boolean = False
                    For j = 0 To arrCandList.Count - 1 ' Update for each selected candidate
                        ' setintno here is the code the handler assigned for the Selected option.
                        str = " UPDATE SHORTLISTED SET CURSTATUS =" & setintno & " WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        MyCon.ExecuteNonQuery(str)

                        str = ""
                        str = "select SHORTLISTED.TRNNO from SHORTLISTED WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        trnno = MyCon.ExecuteScalar(str)

                        str = ""
                        ' Earlier decision-4 detail rows are deactivated so the inserted row is
                        ' the only active one.
                        str = "update SHORTLISTED_DETAILS set activeflag=0 WHERE SHORTLISTED_DETAILS.trnno =" & trnno & " AND SHORTLISTED_DETAILS.decision= 4 "
                        MyCon.ExecuteNonQuery(str)
                        str = "update SHORTLISTED_DETAILS set activeflag=0 WHERE SHORTLISTED_DETAILS.trnno =" & trnno & " AND SHORTLISTED_DETAILS.decision= 4 "
                        MyCon.ExecuteNonQuery(str)

                        str = ""
                        ' In the rejected layout, decision-5 detail rows are deleted before the
                        ' new row is added; otherwise the insert is the same.
                        If rej Then
                            str = "delete from  SHORTLISTED_DETAILS WHERE SHORTLISTED_DETAILS.trnno =" & trnno & " AND SHORTLISTED_DETAILS.decision= 5 "
                            MyCon.ExecuteNonQuery(str)
                            ' STATUS stores the stage code IntNo and DECISION stores setintno;
                            ' SALARYUNIT is the combo's index, and the text values pass through
                            ' ReplaceStr.
                            str = "insert into SHORTLISTED_DETAILS (TRNNO,TRNDATE,JOININGDATE,SALARY,SALARYUNIT,REMARK,STATUS,DECISION,ACTIVEFLAG) values(" & trnno & ",'" & Format(Now.Date, "yyyy/MM/dd") & "','" & Format(dtpJoindate.DateTime, "yyyy/MM/dd") & "','" & ReplaceStr(txtSalary.Text) & "'," & cmbPerAnnum.SelectedIndex & ",'" & ReplaceStr(memSelRemark.Text) & "'," & IntNo & "," & setintno & ",1)"
                            MyCon.ExecuteNonQuery(str)
                        Else
                            str = "insert into SHORTLISTED_DETAILS (TRNNO,TRNDATE,JOININGDATE,SALARY,SALARYUNIT,REMARK,STATUS,DECISION,ACTIVEFLAG) values(" & trnno & ",'" & Format(Now.Date, "yyyy/MM/dd") & "','" & Format(dtpJoindate.DateTime, "yyyy/MM/dd") & "','" & ReplaceStr(txtSalary.Text) & "'," & cmbPerAnnum.SelectedIndex & ",'" & ReplaceStr(memSelRemark.Text) & "'," & IntNo & "," & setintno & ",1)"
                            MyCon.ExecuteNonQuery(str)
                        End If

                    Next

                Else ''''''''''NOt selectd


                    ' Not-selected options (rejected, not appeared or next interview) store only a
                    ' remark, with no salary or join date.
                    If MyCon.blnTran = False Then
                        MyCon.BeginTran()
                        IsTransactionPending = True
                    End If

                    For j = 0 To arrCandList.Count - 1 ' Update for each selected candidate
                        str = "UPDATE SHORTLISTED SET CURSTATUS =" & setintno & " WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        MyCon.ExecuteNonQuery(str)

                        str = ""
                        str = "select SHORTLISTED.trnno from SHORTLISTED WHERE CLCODE =" & clcode & " AND RQCLCODE =" & rqpcode & " AND CNTCODE =" & arrCandList.Item(j) & ""
                        trnno = MyCon.ExecuteScalar(str)

                        str = ""
                        ' Decision-5 rows are deactivated first; in the rejected layout they are
                        ' then deleted.
                        str = "update SHORTLISTED_DETAILS set activeflag=0 WHERE SHORTLISTED_DETAILS.trnno =" & trnno & " AND SHORTLISTED_DETAILS.decision= 5 "
                        MyCon.ExecuteNonQuery(str)
                        If rej Then
                            str = "delete from  SHORTLISTED_DETAILS WHERE SHORTLISTED_DETAILS.trnno =" & trnno & " AND SHORTLISTED_DETAILS.decision= 5 "
                            MyCon.ExecuteNonQuery(str)
                            ' The new active detail row carries today's date, the remark, the
                            ' stage in STATUS and setintno in DECISION.
                            str = "insert into SHORTLISTED_DETAILS (TRNNO,TRNDATE,REMARK,STATUS,DECISION,ACTIVEFLAG) values(" & trnno & ",'" & Format(Now.Date, "yyyy/MM/dd") & "','" & ReplaceStr(memRejRemark.Text) & "'," & IntNo & "," & setintno & ",1)"
                            MyCon.ExecuteNonQuery(str)
                        Else
                            str = "insert into SHORTLISTED_DETAILS (TRNNO,TRNDATE,REMARK,STATUS,DECISION,ACTIVEFLAG) values(" & trnno & ",'" & Format(Now.Date, "yyyy/MM/dd") & "','" & ReplaceStr(memRejRemark.Text) & "'," & IntNo & "," & setintno & ",1)"
                            MyCon.ExecuteNonQuery(str)

                        End If

                    Next
                End If
            End If

            ' Commit happens only after every candidate's writes have succeeded, so a failure
            ' part-way leaves none of them saved when this method opened the transaction.
            If IsTransactionPending Then MyCon.CommitTran()
            ' ChangeInSchedule is set before DialogResult OK closes the dialog.
            ChangeInSchedule = True
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As System.Exception
            ' Only a transaction this call began is rolled back; the error is shown and the dialog
            ' stays open.
            If IsTransactionPending Then MyCon.RollbackTran()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Return
        Finally
            ' Runs on every exit, including the early validation returns.
            optimizeMemory()
        End Try
    End Sub
End Class
